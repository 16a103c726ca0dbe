''' <summary>Jobs 2 and 3: updating the contact details and changing the password.</summary>
Public Class ContactTests

    <Fact>
    Public Sub UpdateContactSavesTheFields()
        ' Starting verified lets the test see that a save with the mobile unchanged keeps Y.
        Dim user As String = NewUser(verified:="Y")
        Dim page As New PageClient(user)

        ' txtmobile is left as NewUser stored it, so puc_mobilenoverified should stay Y.
        page.Postback("updatecontact", "txtdisplayName", "Mona", "txtFamilyName", "Rashid", "txtEmail", "mona@example.com",
                      "txtEmiratesID", "784-1990-7654321-2", "cmbFamilyDoctor", "D01")

        Assert.Equal("Data Updated Successfully", page.Text("divmessage"))
        Assert.True(page.Runs("ShowMessage();"))
        Assert.Equal("Mona", Field(user, "puc_displayname"))
        Assert.Equal("Rashid", Field(user, "puc_familyname"))
        Assert.Equal("mona@example.com", Field(user, "puc_email"))
        Assert.Equal("784-1990-7654321-2", Field(user, "puc_civilcardno"))
        Assert.Equal("D01", Field(user, "puc_docode"))
        Assert.Equal("Y", Field(user, "puc_mobilenoverified"))
    End Sub

    <Fact>
    Public Sub AChangedMobileIsSavedUnverified()
        Dim user As String = NewUser(verified:="Y")
        Dim page As New PageClient(user)

        ' Family doctor "0" must come back as a NULL puc_docode, and the new mobile must reset
        ' verification to N.
        page.Postback("updatecontact", "txtmobile", "0559998877", "cmbFamilyDoctor", "0")

        Assert.Equal("0559998877", Field(user, "puc_mobile"))
        Assert.Equal("N", Field(user, "puc_mobilenoverified"))
        Assert.Null(Field(user, "puc_docode"))
        ' After the save the page offers the verify button instead of the verified label.
        Assert.True(page.Shows("BtnVerify"))
        Assert.False(page.Shows("lblverified"))
    End Sub

    <Fact>
    Public Sub AnUnchangedMobileKeepsTheSavedVerificationWhateverTheFormSays()
        Dim user As String = NewUser()
        Dim page As New PageClient(user)

        ' The hidden field claims Y, but the mobile is unchanged, so the stored N must win.
        page.Postback("updatecontact", "hidmobverified", "Y")

        Assert.Equal("Data Updated Successfully", page.Text("divmessage"))
        Assert.Equal("N", Field(user, "puc_mobilenoverified"))
    End Sub

    <Fact>
    Public Sub ChangePasswordRefusesEmptyAndMismatchedThenSaves()
        Dim user As String = NewUser()
        Dim page As New PageClient(user)

        ' Both rejections must leave puc_password NULL, as NewUser left it.
        page.Postback("updatepassword", "txtnewpassword", "", "txtconfirmpass", "")
        Assert.Equal("Please Enter Password", page.Text("divmessage"))

        page.Postback("updatepassword", "txtnewpassword", "secret1", "txtconfirmpass", "secret2")
        Assert.Equal("Password Not Matching", page.Text("divmessage"))
        Assert.Null(Field(user, "puc_password"))

        ' A matching pair saves the text as typed and shows the message through ShowMessage().
        page.Postback("updatepassword", "txtnewpassword", "secret1", "txtconfirmpass", "secret1")
        Assert.Equal("Password Updated Successfully", page.Text("divmessage"))
        Assert.True(page.Runs("ShowMessage();"))
        Assert.Equal("secret1", Field(user, "puc_password"))
    End Sub

End Class
