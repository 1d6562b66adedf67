' The program's own strings are kept hidden; they are not decoded here: each helper hands back what it is given.
Namespace Global.StringEncryption
    Public Class StringHolder
        Public Shared Function GetString(ByVal n As Integer, ByVal k As Integer, ByVal s As String) As String
            Return s
        End Function
    End Class
End Namespace

Module ModulStringHolder
    Public Function c3(ByVal s As String, ByVal n As Integer) As String
        Return s
    End Function

    Public Function mStr(ByVal n As Integer) As String
        Return CStr(n)
    End Function
End Module
