''' <summary>Job 1: opening the profile page signed in, and the hospital's settings that hide its parts.</summary>
Public Class ProfileTests

    <Fact>
    Public Sub ShowsTheUsersProfileFromTheDatabase()
        ' The rows added below feed the counts asserted later: two linked patients give
        ' divnooffamilymem "2", and three appointments give divnoofapp "3".
        Dim user As String = NewUser()
        Scalar("INSERT INTO linked_patient (lp_puncode, lp_name) VALUES (@p0, 'Child One'), (@p0, 'Child Two')", user)
        ' One appointment is three days in the past and two are in the future (two and nine days),
        ' so divnooffutapp is expected to be "2" while the total stays "3".
        Scalar("INSERT INTO appointment (ap_puncode, ap_date) VALUES (@p0, now() - interval '3 days'), (@p0, now() + interval '2 days'), (@p0, now() + interval '9 days')", user)

        ' Built without a hospital, and the test expects the payment panel, the insurance section
        ' and BtnVerify to show while lblverified stays hidden.
        Dim page As New PageClient(user)

        Assert.Equal("Test", page.Value("txtdisplayName"))
        Assert.Equal("User", page.Value("txtFamilyName"))
        ' The expected mobile is the user's key prefixed with "05", the same form the verification
        ' tests look for in sms.log.
        Assert.Equal("05" & user, page.Value("txtmobile"))
        Assert.Equal(user & "@example.com", page.Value("txtEmail"))
        Assert.Equal("784-2000-1111111-1", page.Value("txtEmiratesID"))
        Assert.Equal("D02", page.Value("cmbFamilyDoctor"))
        Assert.DoesNotContain("Dr. Lina Farouk", page.Options("cmbFamilyDoctor"))
        Assert.Equal("04 Mar 2021", page.Text("spnregdate"))
        Assert.Equal("Portal", page.Text("spnregmode"))
        Assert.Equal("75.50", page.Text("spnbalance"))
        Assert.Equal("3", page.Text("divnoofapp"))
        Assert.Equal("2", page.Text("divnooffutapp"))
        Assert.Equal("2", page.Text("divnooffamilymem"))
        ' Spaces are stripped so that "display: block" and "display:block" both match.
        Assert.Contains("display:block", page.Style("divPay").Replace(" ", ""))
        Assert.True(page.Shows("divinsurance"))
        Assert.True(page.Shows("BtnVerify"))
        Assert.False(page.Shows("lblverified"))
    End Sub

    <Fact>
    Public Sub SettingsTurnedOffHideBalanceInsuranceAndVerification()
        ' All three setting flags are "N" here, and the test expects all three parts hidden.
        Dim ho As String = NewHospital("N", "N", "N", "http://127.0.0.1:8092/sms")

        Dim page As New PageClient(NewUser(), ho)

        Assert.Contains("display:none", page.Style("divPay").Replace(" ", ""))
        Assert.False(page.Shows("divinsurance"))
        Assert.False(page.Shows("BtnVerify"))
        Assert.False(page.Shows("lblverified"))
    End Sub

    <Fact>
    Public Sub AVerifiedMobileShowsVerified()
        ' With verified:="Y" the label reads "Verified" and the verify button is hidden, the
        ' reverse of the unverified default.
        Dim page As New PageClient(NewUser(verified:="Y"))

        Assert.Equal("Verified", page.Text("lblverified"))
        Assert.False(page.Shows("BtnVerify"))
    End Sub

End Class
