Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>Job 4: the mobile's verification code, sent by mail and SMS, and checked in the code box.</summary>
Public Class VerificationTests

    ''' <summary>
    ''' Folder holding the run's outputs: a mail folder of .eml files, sms.log and app.log.
    ''' </summary>
    Private Const Run As String = "/tmp/userprofile"

    ''' <summary>The codes in the mails to the user's address and in the SMS to the user's mobile, oldest first.</summary>
    Private Shared Function Sent(user As String) As (Mails As List(Of String), Sms As List(Of String))
        ' The mail folder holds mail for every test, so only messages containing this user's
        ' address are kept.
        Dim mails = Directory.GetFiles(Run & "/mail", "*.eml").Select(Function(f) File.ReadAllText(f)).
            Where(Function(m) m.Contains(user & "@example.com")).ToList()
        ' Lines in sms.log start with the mobile number and a tab, then the six-digit code; the
        ' regex group keeps only the code, so a line "05…<TAB>123456 is your verification code"
        ' yields "123456".
        Dim sms = File.ReadAllLines(Run & "/sms.log").Where(Function(l) l.StartsWith("05" & user & vbTab)).
            Select(Function(l) Regex.Match(l, "\t(\d{6}) is your verification code").Groups(1).Value).ToList()
        Return (mails, sms)
    End Function

    <Fact>
    Public Sub VerifySendsTheCodeByMailAndSmsAndTheRightCodeVerifies()
        Dim user As String = NewUser()
        Dim page As New PageClient(user)

        page.Postback("BtnVerify")

        Assert.True(page.Shows("divOTP"))
        Dim delivered = Sent(user)
        ' Assert.Single both fails unless exactly one SMS was sent and returns its code for the
        ' checks below.
        Dim code As String = Assert.Single(delivered.Sms)
        Dim mail As String = Assert.Single(delivered.Mails)
        Assert.Contains("Dear Test,", mail)
        Assert.Contains("Sample General Hospital", mail)
        ' Angle brackets around the code check that it is an element's whole text in the mail, not
        ' part of a longer number.
        Assert.Contains(">" & code & "<", mail)

        ' An empty code is rejected with a different message than a wrong one.
        page.Postback("btSave", "txtCode", "")
        Assert.Equal("Please enter OTP", page.Text("divmsg"))
        ' Whichever of the two fixed values differs from the real code is sent, so this guess is
        ' always wrong.
        page.Postback("btSave", "txtCode", If(code = "123456", "654321", "123456"))
        Assert.Equal("Please enter valid OTP", page.Text("divmsg"))
        Assert.True(page.Runs("ShowOTPConfirmation();"))
        ' A rejected code must leave the saved flag at "N".
        Assert.Equal("N", Field(user, "puc_mobilenoverified"))

        page.Postback("btSave", "txtCode", code)
        Assert.Equal("Verified", page.Text("lblverified"))
        Assert.False(page.Shows("divOTP"))
        Assert.Equal("Y", Field(user, "puc_mobilenoverified"))
    End Sub

    <Fact>
    Public Sub ACodeSentToAnUnsavedNumberDoesNotVerifyTheSavedOne()
        Dim user As String = NewUser()
        Dim page As New PageClient(user)

        ' The mobile box is changed to an "06" number before verifying, so the code goes to a
        ' number that isn't saved.
        page.Postback("BtnVerify", "txtmobile", "06" & user)
        ' Sent only reads "05" lines, so the code for the "06" number is taken from sms.log
        ' directly.
        Dim code As String = Regex.Match(File.ReadAllText(Run & "/sms.log"), "06" & user & "\t(\d{6}) is").Groups(1).Value
        Assert.Matches("^\d{6}$", code)
        page.Postback("btSave", "txtCode", code)

        Assert.Equal("Please enter valid OTP", page.Text("divmsg"))
        Assert.False(page.Shows("lblverified"))
        Assert.Equal("N", Field(user, "puc_mobilenoverified"))
    End Sub

    <Fact>
    Public Sub ResendSendsANewCodeAndCloseHidesTheBox()
        Dim user As String = NewUser()
        Dim page As New PageClient(user)
        page.Postback("BtnVerify")

        ' After a resend, the first code must stop working and only the newest one may verify.
        page.Postback("BtnResend")

        Dim delivered = Sent(user)
        Assert.Equal(2, delivered.Sms.Count)
        Assert.Equal(2, delivered.Mails.Count)
        Assert.NotEqual(delivered.Sms(0), delivered.Sms(1))
        Assert.Contains(delivered.Mails, Function(m) m.Contains(">" & delivered.Sms(1) & "<"))
        ' The first code is rejected once a newer one has been sent.
        page.Postback("btSave", "txtCode", delivered.Sms(0))
        Assert.Equal("Please enter valid OTP", page.Text("divmsg"))

        page.Postback("btnClose")
        Assert.False(page.Shows("divOTP"))
        Assert.False(page.Shows("BodyCover"))
    End Sub

    <Fact>
    Public Sub WithTheGatewayDownVerifyStillOpensTheBoxAndLogsTheFailure()
        ' The gateway URL is one the test expects to fail, while the third flag is "Y" so the
        ' verify button is offered.
        Dim ho As String = NewHospital("N", "N", "Y", "http://127.0.0.1:9/sms")
        Dim user As String = NewUser()
        Dim page As New PageClient(user, ho)

        page.Postback("BtnVerify")

        Assert.True(page.Shows("divOTP"))
        ' Even though no SMS is logged, the code box still opens and the failed request is written
        ' to app.log with the mobile number.
        Assert.Empty(Sent(user).Sms)
        Assert.Contains(File.ReadAllLines(Run & "/app.log"), Function(l) l.Contains("SendRequest") AndAlso l.Contains("Mobileno=05" & user))
    End Sub

End Class
