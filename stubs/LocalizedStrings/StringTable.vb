' Stand-in for the program's string table. The original build hid its strings behind this class;
' they are not in these files, so GetString decodes nothing and returns the id it was given, as text.
Namespace LocalizedStrings
    Public Class StringTable
        Public Shared Function GetString(ByVal id As Integer) As String
            Return id.ToString()
        End Function
    End Class
End Namespace
