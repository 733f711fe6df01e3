' Mono's Windows Forms is not made for forms on several threads at once: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class EncryptTests
    ''' <summary>
    ''' Each test object gets its own new folder under the temp path, so outputs of different tests
    ''' do not meet.
    ''' </summary>
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ''' <summary>
    ''' Drives the form as a user would and returns the log text; the form is shown first because
    ''' PerformClick raises Click only for a button that can be selected, which needs it visible.
    ''' </summary>
    Private Function Encrypt(ByVal password As String, ByVal radio As Func(Of Form1, RadioButton), ByVal target As String, ParamArray files() As String) As String
        Using form As New Form1()
            form.Show()
            form.TextBox1.Text = String.Join(Environment.NewLine, files)
            form.TextBox4.Text = password
            form.FolderBrowserDialog1.SelectedPath = target
            radio(form).Checked = True
            form.Button4.PerformClick()
            Return form.TextBox.Text
        End Using
    End Function

    Private Function NewFile(ByVal name As String, ByVal text As String) As String
        Dim file As String = Path.Combine(Folder, name)
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    ' <name>.jp: the password padded to 32 as UTF-8, then AES-256-CBC with a zero IV and the
    ' first 32 ASCII characters of the padded password as key.
    Private Shared Sub AssertEncrypted(ByVal source As String, ByVal target As String, ByVal password As String)
        ' The expected header is rebuilt the same way the encrypt code builds it, and decryption
        ' starts right after it.
        Dim header() As Byte = Encoding.UTF8.GetBytes(password.PadRight(32))
        Dim data() As Byte = File.ReadAllBytes(target)
        Assert.Equal(header, data.Take(header.Length).ToArray())
        Using aes As Aes = Aes.Create()
            ' Aes.Create defaults to CBC with PKCS7 padding, which matches the encrypting side.
            aes.Key = Encoding.ASCII.GetBytes(password.PadRight(32).Substring(0, 32))
            aes.IV = New Byte(15) {}
            Dim plain() As Byte = aes.CreateDecryptor().TransformFinalBlock(data, header.Length, data.Length - header.Length)
            Assert.Equal(File.ReadAllBytes(source), plain)
        End Using
    End Sub

    <Fact>
    Public Sub EncryptsEachListedFileBesideItAndLogsBlankForMissing()
        Dim a As String = NewFile("a.txt", "hello"), b As String = NewFile("b.dat", New String("x"c, 40))
        ' The missing file sits between two real ones, so the log has an empty line between the
        ' two output paths.
        Dim log As String = Encrypt("secret", Function(f) f.RadioButton1, "", a, Path.Combine(Folder, "missing.txt"), b)
        Dim n As String = Environment.NewLine
        Assert.Equal(Path.Combine(Folder, "a.jp") & n & n & Path.Combine(Folder, "b.jp") & n, log)
        AssertEncrypted(a, Path.Combine(Folder, "a.jp"), "secret")
        AssertEncrypted(b, Path.Combine(Folder, "b.jp"), "secret")
    End Sub

    <Fact>
    Public Sub SavesIntoChosenFolderOrLogsFailureWhenItIsMissing()
        Dim a As String = NewFile("a.txt", "hello"), b As String = NewFile("b.txt", "world")
        Dim out As String = Directory.CreateDirectory(Path.Combine(Folder, "out")).FullName
        ' Longer than 32 characters: the key takes the first 32.
        Dim password As String = New String("p"c, 40)
        ' With 40 characters the header is 40 bytes long, while the key still uses only the first
        ' 32.
        Assert.Equal(Path.Combine(out, "a.jp") & Environment.NewLine, Encrypt(password, Function(f) f.RadioButton2, out, a))
        AssertEncrypted(a, Path.Combine(out, "a.jp"), password)

        ' The target folder does not exist, so creating each output throws inside the Try and each
        ' file logs a failure; RemoveEmptyEntries drops the trailing empty entry.
        Dim log As String = Encrypt("secret", Function(f) f.RadioButton2, Path.Combine(Folder, "none"), a, b)
        Dim lines() As String = log.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, lines.Length)
        Assert.All(lines, Sub(line) Assert.StartsWith("加密失败 : ", line))
    End Sub
End Class
