Namespace Passwordstate
    Public Module License
        ''' <summary>
        ''' Returns every Licenses row whose LicenseType equals the argument, with five columns per
        ''' row; a type with no row gives an empty table, not Nothing.
        ''' </summary>
        Public Function QueryLicensesNoDisplayLabel(ByVal LicenseType As String) As DataTable
            Dim tmpDataTable As New DataTable
            Using Conn As New MySqlConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString)
                Dim Adapter As New MySqlDataAdapter("SELECT LicenseType, RegistrationName, NoLicenses, SupportExpires, RegistrationKey FROM Licenses WHERE LicenseType = @LicenseType", Conn)
                Adapter.SelectCommand.Parameters.AddWithValue("@LicenseType", LicenseType)
                ' Fill opens and closes the connection on its own, which is why this method has no
                ' Conn.Open, unlike UpdateHALicenseKey.
                Adapter.Fill(tmpDataTable)
            End Using
            Return tmpDataTable
        End Function

        ''' <summary>
        ''' Overwrites the four fields of each row with this LicenseType; if no row matches, nothing
        ''' is inserted and the call affects zero rows. NoLicenses and SupportExpires arrive as
        ''' strings, so the database converts them to its column types.
        ''' </summary>
        Public Sub UpdateHALicenseKey(ByVal LicenseType As String, ByVal RegistrationName As String, ByVal NoLicenses As String, ByVal SupportExpires As String, ByVal RegistrationKey As String)
            Using Conn As New MySqlConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString)
                Dim Cmd As New MySqlCommand("UPDATE Licenses SET RegistrationName = @RegistrationName, NoLicenses = @NoLicenses, SupportExpires = @SupportExpires, RegistrationKey = @RegistrationKey WHERE LicenseType = @LicenseType", Conn)
                Cmd.Parameters.AddWithValue("@LicenseType", LicenseType)
                Cmd.Parameters.AddWithValue("@RegistrationName", RegistrationName)
                Cmd.Parameters.AddWithValue("@NoLicenses", NoLicenses)
                Cmd.Parameters.AddWithValue("@SupportExpires", SupportExpires)
                Cmd.Parameters.AddWithValue("@RegistrationKey", RegistrationKey)
                ' ExecuteNonQuery needs an open connection, and leaving the Using block closes it.
                Conn.Open()
                Cmd.ExecuteNonQuery()
            End Using
        End Sub
    End Module
End Namespace
