Imports MySql.Data.MySqlClient

''' <summary>
''' Checks user validity on each screen's Load: the program ends when the account has been
''' disabled, or when the same email address / session code is logged in on another PC.
''' </summary>
Module frm_user_login_status_checking

    Public Sub user_login_status_checking()
        Try
            Using con As New MySqlConnection(connection_string)
                con.Open()
                Dim cmd As New MySqlCommand("Select * from `tbl_hazop_user_login` Where session_code = @session_code AND email_address = @email_address", con)
                cmd.Parameters.AddWithValue("@session_code", global_variables.session_code)
                cmd.Parameters.AddWithValue("@email_address", global_variables.user_email_address)

                Dim sdr As MySqlDataReader = cmd.ExecuteReader()
                sdr.Read()
                If sdr.HasRows Then
                    If sdr("allowed_status") = 0 Then
                        MsgBox("User has been disallowed - Please contact Administrator", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                        End
                    End If
                    If sdr("login_status") <> 1 OrElse sdr("host_name").ToString <> Net.Dns.GetHostName Then
                        MsgBox("Another user with same email address / session code logged in ", MsgBoxStyle.Information, "Hazop Software - Alert Message")
                        End
                    End If
                End If
                con.Close()
            End Using
        Catch ex As MySqlException
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Module
