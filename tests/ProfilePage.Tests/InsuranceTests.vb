''' <summary>Jobs 5, 6 and 7: adding an insurance, editing a saved one, and the "not on the list" message.</summary>
Public Class InsuranceTests

    ''' <summary>
    ''' Lists the user's insurances as company/network pairs in pic_slno order, joined by commas;
    ''' coalesce gives "" when there are none.
    ''' </summary>
    Private Shared Function Rows(user As String) As String
        Return Scalar("SELECT coalesce(string_agg(pi_piccode || '/' || pi_ppccode, ',' ORDER BY pic_slno), '') FROM portal_insurance WHERE pi_puncode = @p0", user).ToString()
    End Function

    <Fact>
    Public Sub AddInsuranceListsTheCompanysNetworksAndSavesTheCurrentOne()
        Dim user As String = NewUser()
        ' A saved insurance gives the grid one row marked as current.
        Scalar("INSERT INTO portal_insurance (pi_puncode, pi_piccode, pi_ppccode) VALUES (@p0, 'IC2', 'N21')", user)
        Dim page As New PageClient(user)
        Assert.Contains("class=""sActiveLink""", page.Html)

        page.Postback("btninsurance")
        Assert.True(page.Shows("DivAddIns"))
        Assert.True(page.Shows("BodyCover"))

        ' Picking company IC1 must refill the network list with just its networks and show the
        ' card message.
        page.Postback("ddlinsurance", "ddlinsurance", "IC1")
        Assert.Equal({"Gulf Basic", "Gulf Premium"}, page.Options("ddlnetwork"))
        Assert.Equal("Please bring your insurance card to the reception on your next visit.", page.Text("divinsmsg"))
        Assert.True(page.Runs("ShowINSConfirmation();"))

        ' N12 sets both checkboxes and N11 only chkop, which shows the boxes follow the chosen
        ' network.
        page.Postback("ddlnetwork", "ddlnetwork", "N12")
        Assert.True(page.Checked("chkop"))
        Assert.True(page.Checked("chkip"))
        page.Postback("ddlnetwork", "ddlnetwork", "N11")
        Assert.True(page.Checked("chkop"))
        Assert.False(page.Checked("chkip"))

        ' With no row being edited, the save adds IC1/N11 after the existing IC2/N21, and the new
        ' row becomes the only one marked current.
        page.Postback("btnsaveins")
        Assert.Equal("Insurance Updated Successfully", page.Text("divinsmsg"))
        Assert.Equal("IC2/N21,IC1/N11", Rows(user))
        Dim current As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(page.Html, "<tr [^>]*class=""sActiveLink"">(.*?)</tr>", Text.RegularExpressions.RegexOptions.Singleline)
        Assert.Contains("Gulf Health Insurance", current.Value)
        Assert.Contains("Gulf Basic", current.Value)
        Assert.Single(Text.RegularExpressions.Regex.Matches(page.Html, "class=""sActiveLink"""))

        ' Closing removes the box from the rendered page.
        page.Postback("btnInsClose")
        Assert.False(page.Shows("DivAddIns"))
    End Sub

    <Fact>
    Public Sub SavingWithoutCompanyOrNetworkIsRefused()
        Dim user As String = NewUser()
        Dim page As New PageClient(user)
        page.Postback("btninsurance")

        ' The save is refused without a company, and again with a company but no network; no row
        ' is written either time.
        page.Postback("btnsaveins")
        Assert.Equal("Please select any insurance", page.Text("divinsmsg"))

        page.Postback("ddlinsurance", "ddlinsurance", "IC2")
        page.Postback("btnsaveins")
        Assert.Equal("Please select any network", page.Text("divinsmsg"))
        Assert.Equal("", Rows(user))
    End Sub

    <Fact>
    Public Sub EditOpensTheBoxFilledFromTheRowAndSavingChangesThatRow()
        Dim user As String = NewUser()
        Scalar("INSERT INTO portal_insurance (pi_puncode, pi_piccode, pi_ppccode) VALUES (@p0, 'IC1', 'N12'), (@p0, 'IC2', 'N21')", user)
        Dim page As New PageClient(user)

        ' An image button posts its click point as .x and .y; ctl01 names the row for IC1/N12, as
        ' the asserts show.
        page.Postback("", "rptinsurance$ctl01$btnedit.x", "3", "rptinsurance$ctl01$btnedit.y", "4")
        Assert.True(page.Shows("DivAddIns"))
        Assert.Equal("IC1", page.Value("ddlinsurance"))
        Assert.Equal("N12", page.Value("ddlnetwork"))
        Assert.True(page.Checked("chkip"))

        ' Changing only the network and saving rewrites that same row, so the order stays IC1 then
        ' IC2.
        page.Postback("btnsaveins", "ddlnetwork", "N11")
        Assert.Equal("Insurance Updated Successfully", page.Text("divinsmsg"))
        Assert.Equal("IC1/N11,IC2/N21", Rows(user))
    End Sub

    <Fact>
    Public Sub NotOnTheListShowsTheHospitalsMessage()
        Dim page As New PageClient(NewUser())
        page.Postback("btninsurance")

        ' Ticking chkmsg must show the hospital's message and come back unticked.
        page.Postback("chkmsg", "chkmsg", "on")

        Assert.Equal("If your insurance is not on the list, please contact the hospital's insurance desk.", page.Text("divinsmsg"))
        Assert.True(page.Runs("ShowINSConfirmation();"))
        Assert.False(page.Checked("chkmsg"))
    End Sub

End Class
