' Stand-in for the program's hidden string lookups, which are not part of this source: the
' character sets that GenerateRandomText (CreateFromId) and GenerateRandomKey
' (Forwarding.ApiForwarders.GetString) draw from. Both answer an empty string; nothing calls them.
Friend Module HiddenStrings
    Friend Function CreateFromId(ByVal id As Integer) As String
        Return ""
    End Function
End Module

Namespace Forwarding
    Friend NotInheritable Class ApiForwarders
        Friend Shared Function GetString(ByVal id As Integer) As String
            Return ""
        End Function
    End Class
End Namespace
