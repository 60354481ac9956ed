' Stand-in for the program's store of its own strings, which are hidden from a reader. None is
' restored: every key gives an empty string, and a job stops at the first hidden string it needs.
Namespace Support

    Friend Module ResourceKeyLookup

        Friend Function GetString(ByVal key As Integer) As String
            Return ""
        End Function

    End Module

End Namespace
