Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web
Imports Microsoft.VisualBasic
Imports System.Web.Security
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection

Partial Public Class PP_UserProfile
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Shared helper instance used by every handler for error logging, client script registration,
    ''' reading the OTP mail template, sending mail and issuing the SMS HTTP request.
    ''' </summary>
    Dim genFun As GenFunction = New GenFunction()

    ''' <summary>
    ''' LoadSettings runs on every request, before the IsPostBack test, so the portal flags in
    ''' ViewState are current for both the first render and every postback. The dropdowns and the
    ''' profile fields are filled only on the first render, and ASP.NET view state keeps them across
    ''' postbacks. LoadDoctors must run before LoadPatientData, because LoadPatientData selects the
    ''' stored doctor in cmbFamilyDoctor and so needs its items already bound.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try
            LoadSettings()
            If (Not IsPostBack) Then
                LoadDoctors()
                ' The profile is loaded only when a portal user code is in session. When it is
                ' missing or empty the page still renders, with blank fields and the placeholder
                ' doctor.
                If Not IsNothing(Session("PortalUserCode")) AndAlso Session("PortalUserCode").ToString().Length > 0 Then
                    hidpuncode.Value = Session("PortalUserCode")
                    LoadPatientData(Session("PortalUserCode").ToString())
                    ' ViewState holds the raw PSC_INSURANCE value, compared late-bound with "Y".
                    ' When no settings row was found the entry is Nothing, the comparison is
                    ' False, and insurance stays off.
                    If ViewState("_Insurance") = "Y" Then
                        fillInsuranceRepeater()
                    End If
                End If
                If ViewState("_Insurance") = "Y" Then
                    FillInsurance()
                End If
            End If
            ' The two sections are hidden in different ways. divPay is always rendered and hidden
            ' with CSS display:none, while divinsurance is left out of the output entirely when
            ' Visible is False. These toggles run on postbacks too, so they follow the latest
            ' settings read by LoadSettings.
            If ViewState("_Payment") = "Y" Then
                divPay.Style.Add("display", "block")
            Else
                divPay.Style.Add("display", "none")
            End If
            If ViewState("_Insurance") = "Y" Then
                divinsurance.Visible = True
            Else
                divinsurance.Visible = False
            End If
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the portal settings for the hospital code held in session and caches four flags in
    ''' ViewState, each taken from the first row. When the query returns no rows, the ViewState
    ''' entries are left unchanged, which means Nothing on a first render.
    ''' </summary>
    Sub LoadSettings()
        Try
            Dim Hocode As String = ""
            Hocode = Session("HoCode")
            Dim userbll = New PortalUserBLL()
            Dim dt As DataTable = userbll.GetPortalSettings(Hocode)
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                Dim drow() As DataRow
                drow = dt.Select()
                Me.ViewState("_DistributedDB") = drow(0).Item("PSC_DISTRIBUTED")
                Me.ViewState("_Payment") = drow(0).Item("PSC_PAYMENT")
                Me.ViewState("_Insurance") = drow(0).Item("PSC_INSURANCE")
                Me.ViewState("_OTPGeneration") = drow(0).Item("PSC_OTPGENERATIONREQ")
            End If
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Binds only active doctors, with the name as text and the doctor code as value. It then
    ''' inserts a placeholder at index 0 whose value is "0". updatecontact_ServerClick relies on
    ''' that "0" to mean that no doctor was chosen.
    ''' </summary>
    Private Sub LoadDoctors()
        Try
            Dim balDoctor As DoctorBLL = New DoctorBLL()
            Dim dt As DataTable
            Dim doctorCriteria As Criteria = New Criteria()
            doctorCriteria.Clear()
            doctorCriteria.Add("Active", "=", "Y", "")
            dt = balDoctor.RetrieveAsDt(doctorCriteria, "")
            cmbFamilyDoctor.DataSource = dt
            cmbFamilyDoctor.DataTextField = "DocName"
            cmbFamilyDoctor.DataValueField = "DoCode"
            cmbFamilyDoctor.DataBind()
            cmbFamilyDoctor.Items.Insert(0, New ListItem("--Select Doctor--", 0))
            cmbFamilyDoctor.SelectedIndex = 0
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Binds the insurer list with a placeholder at index 0. When GetInsurance returns no rows, the
    ''' list is left unbound. btnsaveins_ServerClick treats an index of 0 or less as having no
    ''' selection.
    ''' </summary>
    Private Sub FillInsurance()
        Dim userBll As PortalUserBLL = New PortalUserBLL()
        Dim dt As DataTable = userBll.GetInsurance()
        If dt.Rows.Count > 0 Then
            ddlinsurance.DataSource = dt
            ddlinsurance.DataTextField = "PIC_DESC"
            ddlinsurance.DataValueField = "PIC_CODE"
            ddlinsurance.DataBind()
            ddlinsurance.Items.Insert(0, New ListItem("--Select Insurance--", 0))
            ddlinsurance.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the policy (network) list for an insurance code. Called with no argument, it passes
    ''' an empty string to GetPolicy, which is how the Edit command fills the list before setting
    ''' its value. When GetPolicy returns no rows, the list keeps whatever items it already had.
    ''' </summary>
    Private Sub FillPolicy(Optional inscode As String = "")
        Dim userBll As PortalUserBLL = New PortalUserBLL()
        Dim dt As DataTable = userBll.GetPolicy(inscode)
        If dt.Rows.Count > 0 Then
            ddlnetwork.DataSource = dt
            ddlnetwork.DataTextField = "PPC_DESC"
            ddlnetwork.DataValueField = "PPC_CODE"
            ddlnetwork.DataBind()
            ddlnetwork.Items.Insert(0, New ListItem("--Select Policy--", 0))
            ddlnetwork.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Binds the user's insurance rows to the repeater and marks the one whose serial matches the
    ''' value from Getpicslno. When there are no rows, binding Nothing clears the repeater so a
    ''' stale list does not remain.
    ''' </summary>
    Private Sub fillInsuranceRepeater()
        Dim userBll As PortalUserBLL = New PortalUserBLL()
        Dim dt As DataTable = userBll.GetInsuranceDetails(Session("PortalUserCode").ToString())
        If dt.Rows.Count > 0 Then
            rptinsurance.DataSource = dt
            rptinsurance.DataBind()
            Dim picslno As String = userBll.Getpicslno(Session("PortalUserCode").ToString())
            ' In VB a Nothing string equals "", so when Getpicslno returns Nothing the last test
            ' fails and no row is highlighted.
            If (Not IsNothing(picslno) OrElse Not IsDBNull(picslno)) And Not picslno = "" Then
                Dim i As Integer
                ' Each repeater item carries its serial in the hidden field hidpicslno. The
                ' comparison trims both sides, and every matching row's trSup gets the sActiveLink
                ' class.
                For i = 0 To rptinsurance.Items.Count - 1
                    If DirectCast(rptinsurance.Items(i).FindControl("hidpicslno"), HtmlInputHidden).Value.Trim() = picslno.Trim() Then
                        DirectCast(rptinsurance.Items(i).FindControl("trSup"), HtmlTableRow).Attributes.Add("class", "sActiveLink")
                    End If
                Next
            End If
        Else
            rptinsurance.DataSource = Nothing
            rptinsurance.DataBind()
        End If
    End Sub

    ''' <summary>
    ''' Fills the profile form from the first row of UserDetails, putting an empty string in any
    ''' field whose column is DBNull. It then sets the verify controls from the OTP setting and
    ''' fills three counters from separate queries. An exception at any step is logged, and every
    ''' field after that step keeps its markup default.
    ''' </summary>
    Private Sub LoadPatientData(ByVal PunCode As String)
        Try

            Dim userBll As PortalUserBLL = New PortalUserBLL()
            Dim dt As DataTable = userBll.UserDetails(PunCode)
            Dim ptno As String = ""
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                If Not IsDBNull(dt.Rows(0)("PUC_DISPLAYNAME")) Then
                    txtdisplayName.Value = dt.Rows(0)("PUC_DISPLAYNAME").ToString
                Else
                    txtdisplayName.Value = ""
                End If
                If Not IsDBNull(dt.Rows(0)("PUC_MOBILE")) Then
                    txtmobile.Value = dt.Rows(0)("PUC_MOBILE").ToString
                    hidmobilenumber.Value = dt.Rows(0)("PUC_MOBILE").ToString
                Else
                    txtmobile.Value = ""
                    hidmobilenumber.Value = ""
                End If
                If Not IsDBNull(dt.Rows(0)("PUC_EMAIL")) Then
                    txtEmail.Value = dt.Rows(0)("PUC_EMAIL").ToString
                Else
                    txtEmail.Value = ""
                End If
                If Not IsDBNull(dt.Rows(0)("PUC_FAMILYNAME")) Then
                    txtFamilyName.Value = dt.Rows(0)("PUC_FAMILYNAME").ToString
                Else
                    txtFamilyName.Value = ""
                End If
                If Not IsDBNull(dt.Rows(0)("PUC_DOCODE")) Then
                    ' Setting SelectedValue on an already bound list requires the stored code to
                    ' be among the active doctors. If it is not, the setter throws, the catch logs
                    ' the error, and the fields below are left unset.
                    cmbFamilyDoctor.SelectedValue = dt.Rows(0)("PUC_DOCODE").ToString
                Else
                    cmbFamilyDoctor.SelectedIndex = 0
                End If
                If Not IsDBNull(dt.Rows(0)("PUD_REGDATE")) Then
                    spnregdate.InnerText = genFun.GetDateString(dt.Rows(0)("PUD_REGDATE"), "dd MMM yyyy")
                Else
                    spnregdate.InnerText = ""
                End If
                If Not IsDBNull(dt.Rows(0)("PUC_REGMODESTR")) Then
                    spnregmode.InnerText = dt.Rows(0)("PUC_REGMODESTR").ToString
                Else
                    spnregmode.InnerText = ""
                End If
                If Not IsDBNull(dt.Rows(0)("PUN_BALANCE")) Then
                    spnbalance.InnerText = dt.Rows(0)("PUN_BALANCE").ToString
                Else
                    spnbalance.InnerText = ""
                End If
                ' hidptno holds the patient number across postbacks. When it is empty,
                ' updatecontact_ServerClick marks the user as a new patient.
                If Not IsDBNull(dt.Rows(0)("PUC_PTNO")) Then
                    ptno = dt.Rows(0)("PUC_PTNO").ToString
                    hidptno.Value = ptno
                Else
                    ptno = ""
                    hidptno.Value = ptno
                End If
                If Not IsDBNull(dt.Rows(0)("PUC_MOBILENOVERIFIED")) Then
                    hidmobverified.Value = dt.Rows(0)("PUC_MOBILENOVERIFIED").ToString
                Else
                    ' A missing verification flag is treated as "N", meaning the number is not
                    ' verified.
                    hidmobverified.Value = "N"
                End If
                If Not IsDBNull(dt.Rows(0)("PUC_CIVILCARDNO")) Then
                    txtEmiratesID.Value = dt.Rows(0)("PUC_CIVILCARDNO").ToString
                Else
                    txtEmiratesID.Value = ""
                End If

                ' The verify controls are touched only when the OTP setting is present. With "Y",
                ' the verified label or the Verify button is shown according to
                ' PUC_MOBILENOVERIFIED, and DBNull counts as unverified. With any other value both
                ' are hidden. With no value, the markup defaults stay.
                If (Not IsNothing(ViewState("_OTPGeneration")) AndAlso ViewState("_OTPGeneration").ToString.Length > 0) Then
                    hidOTPgenerationRequired.Value = ViewState("_OTPGeneration")
                    If (hidOTPgenerationRequired.Value.Trim = "Y") Then
                        If Not IsDBNull(dt.Rows(0)("PUC_MOBILENOVERIFIED")) Then
                            If dt.Rows(0)("PUC_MOBILENOVERIFIED").ToString = "Y" Then
                                lblverified.Visible = True
                                BtnVerify.Visible = False
                            Else
                                lblverified.Visible = False
                                BtnVerify.Visible = True
                            End If
                        Else
                            lblverified.Visible = False
                            BtnVerify.Visible = True
                        End If
                    Else
                        lblverified.Visible = False
                        BtnVerify.Visible = False
                    End If
                End If
            End If

            ' The number of linked patients is shown even when it is zero, but only if the query
            ' returned a table.
            Dim linkedPatientsDT As DataTable = (New PortalUserBLL()).GetLinkedPatients(PunCode)
            If Not IsNothing(linkedPatientsDT) Then
                divnooffamilymem.InnerText = linkedPatientsDT.Rows.Count
            End If

            ' The appointment count is written only when there is at least one row. With zero
            ' rows, divnoofapp keeps its markup text instead of showing 0.
            Dim dth As DataTable = (New PortalUserBLL()).GetAppointmentDt(Session("PortalUserCode").ToString())
            If Not IsNothing(dth) AndAlso dth.Rows.Count > 0 Then
                divnoofapp.InnerText = dth.Rows.Count
            End If
            ' The future-appointment count starts from today's date for this session's user. A
            ' null table blanks the counter rather than showing 0.
            Dim dtfut As DataTable = (New PortalUserBLL()).GetAppointmentHistory(DateTime.Today, 0, Session("PortalUserCode"), "All", True)
            If Not IsNothing(dtfut) Then
                divnooffutapp.InnerText = dtfut.Rows.Count
            Else
                divnooffutapp.InnerText = ""
            End If
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the edited contact fields for the session user. The doctor placeholder "0" is sent as
    ''' an empty string. The stored mobile number, re-read from the database rather than from the
    ''' hidden field, decides whether the existing verification flag is kept or reset to "N".
    ''' </summary>
    Protected Sub updatecontact_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles updatecontact.ServerClick
        Dim puDto = New PortalUserDto()
        Try
            puDto.PunCode = Session("PortalUserCode")
            If hidptno.Value = "" Then
                puDto.IsNewPatient = True
            Else
                puDto.IsNewPatient = False
            End If
            puDto.PatientNo = hidptno.Value
            puDto.Mobile = txtmobile.Value
            puDto.EMail = txtEmail.Value
            puDto.DisplayName = txtdisplayName.Value
            puDto.FamilyName = txtFamilyName.Value
            puDto.civilcardno = txtEmiratesID.Value
            puDto.Doctor = If(cmbFamilyDoctor.SelectedValue = "0", "", cmbFamilyDoctor.SelectedValue)
            ' Rows(0) throws when UserDetails returns no row for the session user. That lands in
            ' the catch, and nothing is saved.
            Dim saved As DataRow = (New PortalUserBLL()).UserDetails(puDto.PunCode).Rows(0)
            ' Example: stored "0501234567" against an entered " 0501234567 " matches after
            ' trimming, so the stored flag (for instance "Y") is kept. Any other number sends "N"
            ' and shows the Verify button so the new number can be confirmed.
            If txtmobile.Value.Trim = saved("PUC_MOBILE").ToString.Trim Then
                puDto.mobileverification = saved("PUC_MOBILENOVERIFIED").ToString
            Else
                puDto.mobileverification = "N"
                lblverified.Visible = False
                BtnVerify.Visible = True
            End If
            Dim result As Boolean = (New PortalUserBLL()).Updatecontact(puDto)
            If result Then
                Me.divmessage.InnerText = "Data Updated Successfully"
                ' The session display name is refreshed so later pages show the new name. This
                ' happens only when the update reports success.
                Session("PortalDispName") = txtdisplayName.Value
                Me.genFun.RunScript(Me, "ShowMessage();", False)
            End If
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Changes the password only after ValidatePassword passes. The new value is sent untrimmed,
    ''' exactly as typed, together with the session user code and the patient number.
    ''' </summary>
    Protected Sub updatepassword_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles updatepassword.ServerClick
        Try
            If ValidatePassword() Then

                Dim puDto = New PortalUserDto()
                puDto.PunCode = Convert.ToString(Session("PortalUserCode"))
                puDto.PatientNo = hidptno.Value
                puDto.Password = txtnewpassword.Value
                Dim result As Boolean = (New PortalUserBLL()).UpdatePassword(puDto)
                If result Then
                    Me.divmessage.InnerText = "Password Updated Successfully"
                    Me.genFun.RunScript(Me, "ShowMessage();", False)
                End If
            End If
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Rejects an empty password (a password of only spaces counts as empty, because the length is
    ''' tested after trimming) and a confirmation that differs. The comparison uses String.Equals,
    ''' which is exact and case-sensitive. On failure it shows the message, clears both boxes and
    ''' puts focus back on the new password.
    ''' </summary>
    Private Function ValidatePassword() As Boolean
        If txtnewpassword.Value.Trim.Length = 0 Then
            divmessage.InnerText = "Please Enter Password "
            Me.genFun.RunScript(Me, "ShowMessage();", False)
            txtconfirmpass.Value = String.Empty
            txtnewpassword.Value = String.Empty
            txtnewpassword.Focus()
            Return False
        ElseIf Not txtnewpassword.Value.Equals(txtconfirmpass.Value) Then
            divmessage.InnerText = "Password Not Matching"
            Me.genFun.RunScript(Me, "ShowMessage();", False)
            txtconfirmpass.Value = String.Empty
            txtnewpassword.Value = String.Empty
            txtnewpassword.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Creates a six-digit one-time code and stores it in session along with the mobile number as
    ''' typed. It sends the code by e-mail using the HTML template and by SMS using the gateway URL
    ''' from the SMS settings, then opens the OTP dialog over the page cover.
    ''' </summary>
    Protected Sub BtnVerify_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnVerify.ServerClick
        Try

            Dim minm As Integer = 100000
            Dim maxm As Integer = 999999
            ' Four random bytes from the cryptographic generator form a UInt32. Taking it Mod
            ' 899999 and adding 100000 gives a code from 100000 to 999998. Example: 1,000,000 Mod
            ' 899,999 = 100,001, so the code is 200,001.
            Dim randomBytes(3) As Byte
            Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
                rng.GetBytes(randomBytes)
            End Using
            Dim verificationcode As Integer = minm + CInt(BitConverter.ToUInt32(randomBytes, 0) Mod CUInt(maxm - minm))
            ' btSave_ServerClick later checks both values. Because OTPMobile must equal the mobile
            ' number stored in the database, a number that was typed but not yet saved through
            ' updatecontact cannot be verified.
            Session("OTPCode") = verificationcode
            Session("OTPMobile") = txtmobile.Value.Trim

            Dim hoBll As HospitalBLL = New HospitalBLL()
            Dim hocriteria As New Criteria
            ' The first hospital returned for an empty criteria supplies the name shown in the
            ' mail.
            Dim hospital As HospitalDto = hoBll.Retrieve(hocriteria)(0)
            Dim bodyActivation As String = ""
            ' The template is read from the html folder under the page's directory. The user name,
            ' hospital name and code then replace their [@...] placeholders, and the integer code
            ' is converted to a string implicitly.
            bodyActivation = genFun.ReadFile(Server.MapPath(".") + "\html\ActivationOTP.html")
            bodyActivation = bodyActivation.Replace("[@UserName]", txtdisplayName.Value)
            bodyActivation = bodyActivation.Replace("[@Hospital]", hospital.HospitalName)
            bodyActivation = bodyActivation.Replace("[@otp]", verificationcode)
            genFun.SendMail(txtEmail.Value, "Mobile Number Verification Code", bodyActivation, "", "")
            Dim AuthID As String = "YOUR_SMS_AUTH_ID"
            Dim message As String = verificationcode & " is your verification code to verify your mobile number on patient portal"
            Dim smssetting As DataTable = (New PortalUserBLL()).GetSMSGRL(Session("HoCode"), "")
            Dim SMSurl As String = ""
            ' The gateway base address comes from the paramvalue column of the first SMS settings
            ' row. The auth id, mobile number and message are appended as query parameters. With
            ' no settings row, SendRequest is called with an empty URL.
            If smssetting.Rows.Count > 0 Then
                SMSurl = smssetting.Rows(0).Item("paramvalue").ToString.Trim & "?AuthId=" & AuthID & "&Mobileno=" & txtmobile.Value & "&Message=" & message
            End If
            Dim responseStr As String = ""
            genFun.SendRequest(SMSurl, "", "GET", responseStr, Nothing)
            txtCode.Value = ""
            divOTP.Visible = True
            BodyCover.Visible = True
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the BtnVerify_ServerClick flow step by step. The new code and mobile number
    ''' overwrite the session values, so only the most recently sent code is accepted afterwards.
    ''' </summary>
    Protected Sub BtnResend_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnResend.ServerClick
        Try
            Dim minm As Integer = 100000
            Dim maxm As Integer = 999999
            Dim randomBytes(3) As Byte
            Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
                rng.GetBytes(randomBytes)
            End Using
            Dim verificationcode As Integer = minm + CInt(BitConverter.ToUInt32(randomBytes, 0) Mod CUInt(maxm - minm))
            Session("OTPCode") = verificationcode
            Session("OTPMobile") = txtmobile.Value.Trim
            Dim hoBll As HospitalBLL = New HospitalBLL()
            Dim hocriteria As New Criteria
            Dim hospital As HospitalDto = hoBll.Retrieve(hocriteria)(0)
            Dim bodyActivation As String = ""
            bodyActivation = genFun.ReadFile(Server.MapPath(".") + "\html\ActivationOTP.html")
            bodyActivation = bodyActivation.Replace("[@UserName]", txtdisplayName.Value)
            bodyActivation = bodyActivation.Replace("[@Hospital]", hospital.HospitalName)
            bodyActivation = bodyActivation.Replace("[@otp]", verificationcode)
            genFun.SendMail(txtEmail.Value, "Mobile Number Verification Code", bodyActivation, "", "")
            Dim AuthID As String = "YOUR_SMS_AUTH_ID"
            Dim message As String = verificationcode & " is your verification code to verify your mobile number on patient portal"
            Dim smssetting As DataTable = (New PortalUserBLL()).GetSMSGRL(Session("HoCode"), "")
            Dim SMSurl As String = ""
            If smssetting.Rows.Count > 0 Then
                SMSurl = smssetting.Rows(0).Item("paramvalue").ToString.Trim & "?AuthId=" & AuthID & "&Mobileno=" & txtmobile.Value & "&Message=" & message
            End If
            Dim responseStr As String = ""
            genFun.SendRequest(SMSurl, "", "GET", responseStr, Nothing)
            txtCode.Value = ""
            divOTP.Visible = True
            BodyCover.Visible = True
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Closes the OTP dialog and its cover. The session code is left in place, so it can still be
    ''' entered if the dialog is opened again.
    ''' </summary>
    Protected Sub btnClose_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.ServerClick
        Try
            divOTP.Visible = False
            BodyCover.Visible = False
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Confirms the entered OTP. It succeeds only when the code equals the session code and the
    ''' session mobile number equals the mobile number stored in the database, both compared after
    ''' trimming. It then sets the verified flag through UpdateMobileVerfication and swaps the
    ''' Verify button for the verified label.
    ''' </summary>
    Protected Sub btSave_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSave.ServerClick
        Try
            Dim userBll As PortalUserBLL = New PortalUserBLL()
            ' An empty entry keeps the dialog open and shows a prompt through ShowOTPConfirmation
            ' without looking at the session.
            If Me.txtCode.Value.Trim = "" Then
                divmsg.InnerText = "Please enter OTP"
                Me.genFun.RunScript(Me, "ShowOTPConfirmation();", False)
                txtCode.Focus()
                Exit Sub
            End If
            ' When no code has been issued in this session, Session("OTPCode") is Nothing and
            ' ToString throws. The catch logs it, and no message is shown.
            If Session("OTPCode").ToString.Trim() = txtCode.Value.Trim AndAlso Convert.ToString(Session("OTPMobile")) = userBll.UserDetails(Convert.ToString(Session("PortalUserCode")).Trim()).Rows(0)("PUC_MOBILE").ToString.Trim Then
                Dim result = userBll.UpdateMobileVerfication(Convert.ToString(Session("PortalUserCode")).Trim())
                ' When UpdateMobileVerfication returns False, no message is shown and the dialog
                ' stays open.
                If result = True Then
                    divmsg.InnerText = "Mobile Number Verified Successfully"
                    Me.genFun.RunScript(Me, "ShowOTPConfirmation();", False)
                    lblverified.Visible = True
                    BtnVerify.Visible = False
                    BodyCover.Visible = False
                    divOTP.Visible = False
                End If
            Else
                divmsg.InnerText = "Please enter valid OTP "
                Me.genFun.RunScript(Me, "ShowOTPConfirmation();", False)
                txtCode.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the insurance dialog in add mode. Clearing hidinsslno separates this from the Edit
    ''' command, which fills the field with the row's serial, and that field is passed to
    ''' UpdateInsurance as Slno.
    ''' </summary>
    Protected Sub btninsurance_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btninsurance.ServerClick
        Try
            DivAddIns.Visible = True
            BodyCover.Visible = True
            hidinsslno.Value = ""
            ddlinsurance.ClearSelection()
            ddlnetwork.ClearSelection()
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Hides the insurance dialog and its cover. Selections and the stored serial stay as they are
    ''' until the next open.
    ''' </summary>
    Protected Sub btnInsClose_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInsClose.ServerClick
        Try
            DivAddIns.Visible = False
            BodyCover.Visible = False
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Validates both dropdowns and saves the insurer and policy codes for the session user,
    ''' together with the hidden serial (empty when adding). On success it reloads the repeater so
    ''' the change and the highlighted row are shown. The dialog stays open afterwards.
    ''' </summary>
    Protected Sub btnsaveins_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnsaveins.ServerClick
        Try
            Dim userBll As PortalUserBLL = New PortalUserBLL()

            ' An index of 0 is the placeholder and -1 means no selection, so both count as nothing
            ' chosen.
            If ddlinsurance.SelectedIndex <= 0 Then
                divinsmsg.InnerText = "Please select any insurance"
                Me.genFun.RunScript(Me, "ShowINSConfirmation();", False)
                Exit Sub
            End If
            If ddlnetwork.SelectedIndex <= 0 Then
                divinsmsg.InnerText = "Please select any network"
                Me.genFun.RunScript(Me, "ShowINSConfirmation();", False)
                Exit Sub
            End If
            Dim insuranceDto As New PortalInsuranceDto()
            insuranceDto.punslno = Session("PortalUserCode")
            insuranceDto.US_CODE = Session("UserCode")
            insuranceDto.PIC_CODE = ddlinsurance.SelectedValue.Trim
            insuranceDto.PPC_CODE = ddlnetwork.SelectedValue.Trim
            insuranceDto.Slno = hidinsslno.Value

            Dim result As Boolean
            result = userBll.UpdateInsurance(insuranceDto)

            If result = True Then
                divinsmsg.InnerText = "Insurance Updated Successfully"
                Me.genFun.RunScript(Me, "ShowINSConfirmation();", False)
                fillInsuranceRepeater()
            End If
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' On choosing a real insurer, it reloads the policy list for that insurer and shows the
    ''' insurer-selection message when one exists. It also unchecks OP and IP, because the policy
    ''' choice has been reset and those boxes describe a policy.
    ''' </summary>
    Protected Sub ddlinsurance_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlinsurance.SelectedIndexChanged
        If ddlinsurance.SelectedIndex <> 0 Then
            FillPolicy(ddlinsurance.SelectedValue)
            Dim hospitalMsg As String = (New PortalUserBLL()).GetInsurancemessage("PATIENT PORTAL INSURANCE SELECTON MESSAGE")
            ' IsDBNull is False for any String value, so this check passes whenever the returned
            ' message is not Nothing.
            If Not IsNothing(hospitalMsg) AndAlso Not IsDBNull(hospitalMsg) Then
                divinsmsg.InnerText = hospitalMsg
                Me.genFun.RunScript(Me, "ShowINSConfirmation();", False)
            End If
            chkop.Checked = False
            chkip.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the selected policy's coverage. chkop and chkip are checked only when PPC_OP or PPC_IP
    ''' is exactly "Y". DBNull, any other value, an empty result or the placeholder all leave them
    ''' unchecked.
    ''' </summary>
    Protected Sub ddlnetwork_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ddlnetwork.SelectedIndexChanged
        If ddlnetwork.SelectedIndex <> 0 Then
            Dim dt As DataTable = (New PortalUserBLL()).GetPolicyType(ddlnetwork.SelectedValue)
            If dt.Rows.Count > 0 Then
                If Not IsDBNull(dt.Rows(0).Item("PPC_OP")) Then
                    If dt.Rows(0).Item("PPC_OP") = "Y" Then
                        chkop.Checked = True
                    Else
                        chkop.Checked = False
                    End If
                Else
                    chkop.Checked = False
                End If
                If Not IsDBNull(dt.Rows(0).Item("PPC_IP")) Then
                    If dt.Rows(0).Item("PPC_IP") = "Y" Then
                        chkip.Checked = True
                    Else
                        chkip.Checked = False
                    End If
                Else
                    chkip.Checked = False
                End If
            Else
                chkop.Checked = False
                chkip.Checked = False
            End If
        Else
            chkop.Checked = False
            chkip.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Handles the repeater's Edit command. It opens the dialog, rebinds the policy list without an
    ''' insurer filter, and fills the dialog from the row whose PIC_SLNO equals the command
    ''' argument. The serial is stored in hidinsslno so a later save updates that row.
    ''' </summary>
    Protected Sub rptinsurance_ItemCommand(source As Object, e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptinsurance.ItemCommand
        Try
            If e.CommandName = "Edit" Then
                DivAddIns.Visible = True
                BodyCover.Visible = True
                FillPolicy()

                Dim userBll As PortalUserBLL = New PortalUserBLL()

                Dim dt As DataTable = userBll.GetInsuranceDetails(Session("PortalUserCode").ToString())
                ' The serial is placed between single quotes in a DataTable.Select filter, so it
                ' is matched as a string against PIC_SLNO. When no row matches, the dialog opens
                ' with its previous selections.
                If dt.Rows.Count > 0 AndAlso dt.Select("PIC_SLNO='" & e.CommandArgument.ToString & "'").Count > 0 Then
                    Dim dtins As DataTable = dt.Select("PIC_SLNO='" & e.CommandArgument.ToString & "'").CopyToDataTable
                    ' Both SelectedValue setters need the codes to be present in the lists already
                    ' bound. The policy list holds the unfiltered results from FillPolicy() above.
                    ddlinsurance.SelectedValue = dtins.Rows(0)("PIC_CODE").ToString
                    ddlnetwork.SelectedValue = dtins.Rows(0)("PPC_CODE").ToString
                    hidinsslno.Value = e.CommandArgument.ToString
                    If Not IsDBNull(dtins.Rows(0).Item("PPC_OP")) Then
                        If dtins.Rows(0).Item("PPC_OP") = "Y" Then
                            chkop.Checked = True
                        Else
                            chkop.Checked = False
                        End If
                    Else
                        chkop.Checked = False
                    End If
                    If Not IsDBNull(dtins.Rows(0).Item("PPC_IP")) Then
                        If dtins.Rows(0).Item("PPC_IP") = "Y" Then
                            chkip.Checked = True
                        Else
                            chkip.Checked = False
                        End If
                    Else
                        chkip.Checked = False
                    End If

                End If

            End If
        Catch ex As Exception
            genFun.AddToLogFile("Method : " + MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' The checkbox works as a trigger. When it is checked, the insurance message is shown and the
    ''' box is unchecked again, so the next check fires once more. When no message is returned, the
    ''' box stays checked.
    ''' </summary>
    Protected Sub chkmsg_CheckedChanged(sender As Object, e As EventArgs) Handles chkmsg.CheckedChanged
        If chkmsg.Checked = True Then
            Dim hospitalMsg As String = (New PortalUserBLL()).GetInsurancemessage("PATIENT PORTAL INSURANCE MESSAGE")
            If Not IsNothing(hospitalMsg) AndAlso Not IsDBNull(hospitalMsg) Then
                divinsmsg.InnerText = hospitalMsg
                genFun.RunScript(Me, "ShowINSConfirmation();", False)
                chkmsg.Checked = False
            End If

        End If
    End Sub

End Class
