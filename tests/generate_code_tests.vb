Imports System.IO
Imports System.Text.RegularExpressions
Imports quatalin

''' <summary>frm_login's Generate Code, which mails the code through the stand-in mail server.</summary>
Public Class generate_code_tests
    ''' <summary>
    ''' Sent mails land here as files; counting them shows whether a send wrote one.
    ''' </summary>
    Private Const maildir As String = "/tmp/quatalin-mail/new"

    ''' <summary>Clicks Generate Code; with fields_cleared, the email and session code must be cleared after it.</summary>
    Private Function generate_code(email As String, session_code As String, Optional fields_cleared As Boolean = False) As List(Of String)
        Return run(Sub()
                       Dim login As New frm_login()
                       login.Show()
                       login.tbx_email_address.Text = email
                       login.tbx_session_code.Text = session_code
                       login.btn_generate_code.PerformClick()
                       If fields_cleared Then Assert.Equal({"", ""}, {login.tbx_email_address.Text, login.tbx_session_code.Text})
                   End Sub)
    End Function

    <Fact>
    Public Sub generate_code_stores_and_mails_a_code_that_then_logs_in()
        new_database()
        ' The count is taken first because earlier tests leave their mails in the directory.
        Dim mails_before As Integer = Directory.GetFiles(maildir).Length
        Assert.Equal({title & ":  Verification Code generated and sent Successfully"}, generate_code(user, session))
        ' new_database adds a single login row, so row 0 holds the code just stored.
        Dim code As String = sql("SELECT verification_code FROM tbl_hazop_user_login").Rows(0)(0)
        Assert.Matches("^[0-9]{6}$", code)

        ' The file written last is taken as the mail of this send.
        Dim mail As String = File.ReadAllText(Directory.GetFiles(maildir).OrderBy(Function(path) File.GetLastWriteTimeUtc(path)).Last())
        Assert.Equal(mails_before + 1, Directory.GetFiles(maildir).Length)
        Assert.Matches("(?m)^To: " & Regex.Escape(user), mail)
        ' The code sent must be the six digits ending the mail and equal the stored one.
        Assert.Equal(code, Regex.Match(mail, "([0-9]{6})\s*$").Groups(1).Value)

        Assert.Contains("wininet", log_in(user, session, code).Single())
    End Sub

    <Fact>
    Public Sub generate_code_refuses_missing_unknown_disallowed_and_timed_out_accounts()
        new_database()
        Dim mails_before As Integer = Directory.GetFiles(maildir).Length
        Assert.Equal({title & ": Please enter valid email address / session code"}, generate_code("", session))
        Assert.Equal({title & ": Please enter valid email address / session code"}, generate_code(user, ""))
        ' S2 differs from the stored S1, so the account is unknown. It is refused with the same
        ' text as an empty field, and both fields are cleared.
        Assert.Equal({title & ": Please enter valid email address / session code"}, generate_code(user, "S2", fields_cleared:=True))
        ' 1001 used against the 1000 allowed by new_database exceeds the limit by one.
        sql("INSERT INTO tbl_hazop_user_login_logout_data (email_address, session_code, time_sw_used) VALUES (@p0, @p1, 1001)", user, session)
        Assert.Equal({title & ": Time Limit exceeded"}, generate_code(user, session))
        sql("UPDATE tbl_hazop_user_login SET allowed_status = 0")
        ' The time-limit row is still present, yet the disallowed message wins, so allowed_status
        ' is checked before the time used.
        Assert.Equal({title & ": User has been disallowed - Please contact Administrator"}, generate_code(user, session))
        ' The code is still new_database's "0", so no refused attempt stored one.
        Assert.Equal("0", sql("SELECT verification_code FROM tbl_hazop_user_login").Rows(0)(0))
        Assert.Equal(mails_before, Directory.GetFiles(maildir).Length)
    End Sub

    <Fact>
    Public Sub generate_code_reports_a_mail_server_that_cannot_be_reached()
        new_database()
        Process.Start("pkill", "-f mail_server.py").WaitForExit()
        ' pidwait waits until the server has exited, so the send below surely finds it
        ' unreachable.
        Process.Start("pidwait", "-f mail_server.py").WaitForExit()
        Try
            Assert.Equal({": Message could not be sent."}, generate_code(user, session))
        Finally
            ' Finally restarts the server even when the assertion fails, so later tests can send
            ' mail.
            Process.Start("bash", Path.Combine(AppContext.BaseDirectory, "../../../../stubs/mail_server.sh")).WaitForExit()
        End Try
    End Sub
End Class
