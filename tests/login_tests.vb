Imports quatalin

''' <summary>frm_login's checks, up to the licence check that stops every login here.</summary>
Public Class login_tests

    <Fact>
    Public Sub empty_fields_are_asked_for_in_turn()
        ' Each call blanks one field and expects only that field's message, in the order email,
        ' session, verification code.
        new_database("123456")
        Assert.Equal({title & ": Enter Email Address first"}, log_in("", session, "123456"))
        Assert.Equal({title & ": Enter Session Code first"}, log_in(user, "", "123456"))
        Assert.Equal({title & ": Enter Verification Code first"}, log_in(user, session, ""))
    End Sub

    <Fact>
    Public Sub code_zero_asks_to_generate_a_code()
        new_database("0")
        ' With "0" both stored and entered, the user is asked to generate a code.
        Assert.Equal({title & ": Please generate verification code"}, log_in(user, session, "0"))
    End Sub

    <Fact>
    Public Sub wrong_code_is_refused()
        new_database("123456")
        Assert.Equal({title & ": Email Address / Session Code / Verification Code Does not exist / match"}, log_in(user, session, "654321"))
    End Sub

    <Fact>
    Public Sub disallowed_account_is_refused()
        new_database("123456")
        sql("UPDATE tbl_hazop_user_login SET allowed_status = 0")
        Assert.Equal({title & ": User has been disallowed - Please contact Administrator"}, log_in(user, session, "123456"))
    End Sub

    <Fact>
    Public Sub time_limit_exceeded_is_refused()
        new_database("123456")
        ' Two usage rows for this user and session, 600 and 500, are enough to trip the time
        ' limit.
        sql("INSERT INTO tbl_hazop_user_login_logout_data (email_address, session_code, time_sw_used) VALUES (@p0, @p1, 600), (@p0, @p1, 500)", user, session)
        Assert.Equal({title & ": Time Limit exceeded"}, log_in(user, session, "123456"))
    End Sub

    <Fact>
    Public Sub account_in_use_is_refused()
        new_database("123456")
        ' A login_status of 1 marks the account as already in use.
        sql("UPDATE tbl_hazop_user_login SET login_status = 1")
        Assert.Equal({title & ": Login Account Already in Use"}, log_in(user, session, "123456"))
    End Sub

    <Fact>
    Public Sub right_code_stops_at_the_licence_check()
        new_database("123456")
        Dim shown As List(Of String) = log_in(user, session, "123456")
        ' The licence check's wininet call fails here: its error is the one message, and no main
        ' window opens.
        Assert.Single(shown)
        Assert.Contains("wininet", shown(0))
        ' The email global is already set when the licence check fails.
        Assert.Equal(user, global_variables.user_email_address)
        ' No main window is open afterwards, and looking for one shows no message.
        Assert.True(run(Sub() Assert.Null(open_form(Of hazop_main)())).Count = 0)
    End Sub
End Class
