Namespace Passwordstate
    Public Module SecurityAdmin
        ' True when the signed-in user holds the role.
        Public Function QueryIfSecurityAdminRole(ByVal Role As String) As Boolean
            Using Conn As New MySqlConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString)
                Dim Cmd As New MySqlCommand("SELECT COUNT(*) FROM SecurityAdminRoles WHERE UserName = @UserName AND Role = @Role", Conn)
                ' LOGON_USER is the authenticated user name of the current request, so this only
                ' works inside a request, where HttpContext.Current is set.
                Cmd.Parameters.AddWithValue("@UserName", HttpContext.Current.Request.ServerVariables("LOGON_USER"))
                Cmd.Parameters.AddWithValue("@Role", Role)
                Conn.Open()
                ' Any matching row, including duplicates, makes the result True; zero rows gives
                ' False.
                Return CInt(Cmd.ExecuteScalar()) > 0
            End Using
        End Function
    End Module
End Namespace
