Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <CompilerGlobalScope()>
    Public Class pp_userprofile_aspx
        Inherits Global.PP_UserProfile
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/PP/UserProfile.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/PP/UserProfile.aspx"
                dependencies(1) = "~/PP/UserProfile.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlMeta
            Dim result As HtmlMeta
            Dim ctrl As HtmlMeta = New HtmlMeta()
            CType(ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            ctrl.Content = "text/html; charset=utf-8"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim result As HtmlTitle
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Jalvoria :: Patient Portal "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlMeta
            Dim result As HtmlMeta
            Dim ctrl As HtmlMeta = New HtmlMeta()
            CType(ctrl, IAttributeAccessor).SetAttribute("charset", "utf-8")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlMeta
            Dim result As HtmlMeta
            Dim ctrl As HtmlMeta = New HtmlMeta()
            CType(ctrl, IAttributeAccessor).SetAttribute("http-equiv", "X-UA-Compatible")
            ctrl.Content = "IE=Edge;chrome=1"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlMeta
            Dim result As HtmlMeta
            Dim ctrl As HtmlMeta = New HtmlMeta()
            ctrl.Name = "description"
            ctrl.Content = "Jalvoria Patient Portal- Login Screen"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim result As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "css/inner_css.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim result As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "css/buttons.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlLink
            Dim result As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "css/responsive.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlMeta
            Dim result As HtmlMeta
            Dim ctrl As HtmlMeta = New HtmlMeta()
            ctrl.Name = "viewport"
            ctrl.Content = "width=device-width, initial-scale=1"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlLink
            Dim result As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "CSS/liquid-slider.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlLink
            Dim result As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "CSS/animate.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlLink
            Dim result As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim result As HtmlHead
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Dim contentTypeMeta As HtmlMeta = Me.__BuildControl__control3()
            Dim sliderLink, animateLink, jqueryUiLink As HtmlLink
            Dim titleControl As HtmlTitle
            Dim charsetMeta, compatibleMeta, descriptionMeta As HtmlMeta
            Dim innerLink, buttonsLink, responsiveLink As HtmlLink
            Dim viewportMeta As HtmlMeta
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(contentTypeMeta)
            titleControl = Me.__BuildControl__control4()
            parser.AddParsedSubObject(titleControl)
            charsetMeta = Me.__BuildControl__control5()
            parser.AddParsedSubObject(charsetMeta)
            compatibleMeta = Me.__BuildControl__control6()
            parser.AddParsedSubObject(compatibleMeta)
            descriptionMeta = Me.__BuildControl__control7()
            parser.AddParsedSubObject(descriptionMeta)
            innerLink = Me.__BuildControl__control8()
            parser.AddParsedSubObject(innerLink)
            buttonsLink = Me.__BuildControl__control9()
            parser.AddParsedSubObject(buttonsLink)
            responsiveLink = Me.__BuildControl__control10()
            parser.AddParsedSubObject(responsiveLink)
            viewportMeta = Me.__BuildControl__control11()
            parser.AddParsedSubObject(viewportMeta)
            sliderLink = Me.__BuildControl__control12()
            parser.AddParsedSubObject(sliderLink)
            animateLink = Me.__BuildControl__control13()
            parser.AddParsedSubObject(animateLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery-1.9.0.js""></script>" & vbCrLf & "    "))
            jqueryUiLink = Me.__BuildControl__control14()
            parser.AddParsedSubObject(jqueryUiLink)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 4959, True))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim result As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidpuncode() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidpuncode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidpuncode"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidinsslno() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidinsslno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidinsslno"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidptno() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidptno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidptno"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidOTPgenerationRequired() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidOTPgenerationRequired = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidOTPgenerationRequired"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidmobilenumber() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidmobilenumber = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidmobilenumber"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidmobverified() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidmobverified = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidmobverified"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtdisplayName() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtdisplayName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtdisplayName"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;")
            ctrl.MaxLength = 50
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFamilyName() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtFamilyName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtFamilyName"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;")
            ctrl.MaxLength = 300
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnVerify() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.BtnVerify = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "Button")
            ctrl.ID = "BtnVerify"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "PPBtnclick")
            ctrl.Visible = False
            ctrl.Value = "Click here to mobile number verfication"
            CType(ctrl, IAttributeAccessor).SetAttribute("tooltip", "Click here to mobile verfication")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblverified() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblverified = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "lblverified"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "    cursor: pointer;    float: right; border: none; background: #ffffff;color: #098809;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Verified"))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtmobile() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtmobile = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtmobile"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;")
            ctrl.MaxLength = 50
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtEmail() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtEmail = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtEmail"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;")
            ctrl.MaxLength = 50
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmbFamilyDoctor() As DropDownList
            Dim result As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            Me.cmbFamilyDoctor = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "input_option"
            ctrl.ID = "cmbFamilyDoctor"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%;")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtEmiratesID() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtEmiratesID = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtEmiratesID"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "32")
            ctrl.Name = "txtEmiratesID"
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "123-4567-8990111-1")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctrl.MaxLength = 50
            CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "javascript:maskedit()")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Please wait" & vbCrLf & "                                <img src=""img/loading.gif"" alt=""ajaxloader"" height=""20""/>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgress2() As UpdateProgress
            Dim result As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            Me.UpdateProgress2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16))
            ctrl.ID = "UpdateProgress2"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivmessage() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divmessage = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "divMessage")
            ctrl.ID = "divmessage"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Data Updated Successfully"))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivnoofapp() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divnoofapp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divnoofapp"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            0"))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivnooffutapp() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divnooffutapp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divnooffutapp"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            0"))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivnooffamilymem() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divnooffamilymem = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divnooffamilymem"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            24"))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlspnbalance() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.spnbalance = ctrl
            ctrl.ID = "spnbalance"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(" 1000" & vbCrLf & "                            "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivPay() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divPay = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 30%; height: 50px; margin: 4px; text-align: center; display: none;float:left;border: 1px solid #ececec;")
            ctrl.ID = "divPay"
            Dim balanceSpan As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4959, 312, True))
            balanceSpan = Me.__BuildControlspnbalance()
            parser.AddParsedSubObject(balanceSpan)
            parser.AddParsedSubObject(New LiteralControl("</span>" & vbCrLf & "                    "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlspnregdate() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.spnregdate = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "StatusLegend")
            ctrl.ID = "spnregdate"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("12 Jan 2015 "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlspnregmode() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
            Me.spnregmode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "StatusLegend")
            ctrl.ID = "spnregmode"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Portal/Hospital "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtnewpassword() As HtmlInputPassword
            Dim result As HtmlInputPassword
            Dim ctrl As HtmlInputPassword = New HtmlInputPassword()
            Me.txtnewpassword = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "password")
            ctrl.ID = "txtnewpassword"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;")
            ctrl.MaxLength = 15
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtconfirmpass() As HtmlInputPassword
            Dim result As HtmlInputPassword
            Dim ctrl As HtmlInputPassword = New HtmlInputPassword()
            Me.txtconfirmpass = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "password")
            ctrl.ID = "txtconfirmpass"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 99%;")
            ctrl.MaxLength = 15
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtninsurance() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btninsurance = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "Button")
            ctrl.ID = "btninsurance"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "PPBtnclick")
            ctrl.Value = "Click here to add/change insurance"
            CType(ctrl, IAttributeAccessor).SetAttribute("tooltip", "Click here to add/change insurance")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5271, 1184, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control22
            result = ctrl
            Return result
        End Function

        Public Sub __DataBind__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("PIC_DESC"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnSupCode"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control23
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("PIC_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim descLiteral As DataBoundLiteralControl = Me.__BuildControl__control22()
            Dim codeField As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(descLiteral)
            codeField = Me.__BuildControl__control23()
            parser.AddParsedSubObject(codeField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As DataBoundLiteralControl
            Dim result As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                ")
            ctrl.SetStaticString(1, vbCrLf & "                                                ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control25
            result = ctrl
            Return result
        End Function

        Public Sub __DataBind__control25(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("PPC_DESC"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "Hidden1"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control26
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("PPC_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            Dim descLiteral As DataBoundLiteralControl = Me.__BuildControl__control25()
            Dim codeField As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(descLiteral)
            codeField = Me.__BuildControl__control26()
            parser.AddParsedSubObject(codeField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As ImageButton
            Dim result As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnedit"
            ctrl.ImageUrl = "../Img/edit.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 1px; margin-top: 1px;")
            ctrl.CommandName = "Edit"
            ctrl.CssClass = "ActionButton"
            ctrl.ToolTip = "Edit"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control28
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As ImageButton = CType(sender, ImageButton)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(Container.DataItem("PIC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputHidden
            Dim result As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidpicslno"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control29
            result = ctrl
            Return result
        End Function

        Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("PIC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlTableCell
            Dim result As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 2%; text-align: center;")
            Dim editButton As ImageButton
            Dim slnoField As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            editButton = Me.__BuildControl__control28()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                 "))
            slnoField = Me.__BuildControl__control29()
            parser.AddParsedSubObject(slnoField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As HtmlTableCellCollection)
            Dim insuranceCell As HtmlTableCell = Me.__BuildControl__control21()
            __ctrl.Add(insuranceCell)
            Dim networkCell As HtmlTableCell = Me.__BuildControl__control24()
            __ctrl.Add(networkCell)
            Dim actionCell As HtmlTableCell = Me.__BuildControl__control27()
            __ctrl.Add(actionCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlTableRow
            Dim result As HtmlTableRow
            Dim ctrl As HtmlTableRow = New HtmlTableRow()
            ctrl.TemplateControl = Me
            ctrl.ID = "trSup"
            Me.__BuildControl__control20(ctrl.Cells)
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As Control)
            Dim row As HtmlTableRow
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            row = Me.__BuildControl__control19()
            parser.AddParsedSubObject(row)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </table>" & vbCrLf & "                                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptinsurance() As Repeater
            Dim result As Repeater
            Dim ctrl As Repeater = New Repeater()
            Me.rptinsurance = ctrl
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control18))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control30))
            ctrl.ID = "rptinsurance"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivinsurance() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divinsurance = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%;")
            ctrl.ID = "divinsurance"
            Dim insuranceButton As HtmlInputButton
            Dim insuranceRepeater As Repeater
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6455, 384, True))
            insuranceButton = Me.__BuildControlbtninsurance()
            parser.AddParsedSubObject(insuranceButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         "))
            insuranceRepeater = Me.__BuildControlrptinsurance()
            parser.AddParsedSubObject(insuranceRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <span class='cssMessage'>One Time Password (OTP) was just sent to your mobile number and your registered email address .</span>" & vbCrLf & "                                "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnResend() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.BtnResend = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "Button")
            ctrl.ID = "BtnResend"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "PPBtnclick")
            ctrl.Value = "Resend OTP"
            CType(ctrl, IAttributeAccessor).SetAttribute("tooltip", "Resend OTP")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtCode() As HtmlInputText
            Dim result As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            Me.txtCode = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtCode"
            ctrl.MaxLength = 20
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "cssText")
            ctrl.Name = "name"
            ctrl.Value = ""
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center;width:93% !important;")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btSave = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "Button")
            ctrl.ID = "btSave"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "ActionButton")
            ctrl.Value = "Verify"
            CType(ctrl, IAttributeAccessor).SetAttribute("tooltip", "Verify OTP")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnClose() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnClose = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "Button")
            ctrl.ID = "btnClose"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "ActionButton")
            ctrl.Value = "Close"
            CType(ctrl, IAttributeAccessor).SetAttribute("tooltip", "Close")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivmsg() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divmsg = ctrl
            ctrl.ID = "divmsg"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "divMessage")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;    margin-top: 2%;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                " & vbCrLf & "                            "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivOTP() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divOTP = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divOTP"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder EntryDiv content_box")
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 55%;    z-index: 10000; color: black; height: 290px; min-height: 107px;  margin-left: 25%; margin-right: auto;  ")
            Dim messageDiv As HtmlGenericControl
            Dim resendButton As HtmlInputButton
            Dim codeText As HtmlInputText
            Dim saveButton, closeButton As HtmlInputButton
            Dim messageBox As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6839, 326, True))
            messageDiv = Me.__BuildControl__control31()
            parser.AddParsedSubObject(messageDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7165, 326, True))
            resendButton = Me.__BuildControlBtnResend()
            parser.AddParsedSubObject(resendButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            </div>" & vbCrLf & "                                            "))
            codeText = Me.__BuildControltxtCode()
            parser.AddParsedSubObject(codeText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & vbCrLf & "                                    </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                                 <div style='    text-align: center;'>" & vbCrLf & "                                "))
            saveButton = Me.__BuildControlbtSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            closeButton = Me.__BuildControlbtnClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                                 "))
            messageBox = Me.__BuildControldivmsg()
            parser.AddParsedSubObject(messageBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                           " & vbCrLf & "                        </div>" & vbCrLf & "                       " & vbCrLf & "                       " & vbCrLf & "                    "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdatecontact() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.updatecontact = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "updatecontact"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdatepassword() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.updatepassword = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "updatepassword"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlinsurance() As DropDownList
            Dim result As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            Me.ddlinsurance = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "input_option mandatory"
            ctrl.ID = "ddlinsurance"
            ctrl.AutoPostBack = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%;")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlddlnetwork() As DropDownList
            Dim result As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            Me.ddlnetwork = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "input_option mandatory"
            ctrl.ID = "ddlnetwork"
            ctrl.AutoPostBack = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_txt02")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%;")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkip() As CheckBox
            Dim result As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.chkip = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkip"
            ctrl.Enabled = False
            ctrl.Text = "IP"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkop() As CheckBox
            Dim result As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.chkop = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkop"
            ctrl.Enabled = False
            ctrl.Text = "OP"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkmsg() As CheckBox
            Dim result As CheckBox
            Dim ctrl As CheckBox = New CheckBox()
            Me.chkmsg = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkmsg"
            ctrl.AutoPostBack = True
            ctrl.Text = "Click here if Insurance is not on the list"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnsaveins() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnsaveins = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "Button")
            ctrl.ID = "btnsaveins"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "ActionButton")
            ctrl.Value = "Save"
            CType(ctrl, IAttributeAccessor).SetAttribute("tooltip", "Save")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnInsClose() As HtmlInputButton
            Dim result As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnInsClose = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "Button")
            ctrl.ID = "btnInsClose"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "ActionButton")
            ctrl.Value = "Close"
            CType(ctrl, IAttributeAccessor).SetAttribute("tooltip", "Close")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivinsmsg() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divinsmsg = ctrl
            ctrl.ID = "divinsmsg"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "divMessage")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;    margin-top: 2%;")
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivAddIns() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivAddIns = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivAddIns"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "confirmation_popup")
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("style", " width: 50%;border:2px; margin-top: 5%; margin-left: 5%; position: fixed;")
            Dim insuranceList, networkList As DropDownList
            Dim ipCheck, opCheck, notListedCheck As CheckBox
            Dim saveButton, closeButton As HtmlInputButton
            Dim messageDiv As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7491, 432, True))
            insuranceList = Me.__BuildControlddlinsurance()
            parser.AddParsedSubObject(insuranceList)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7923, 341, True))
            networkList = Me.__BuildControlddlnetwork()
            parser.AddParsedSubObject(networkList)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8264, 268, True))
            ipCheck = Me.__BuildControlchkip()
            parser.AddParsedSubObject(ipCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                  "))
            opCheck = Me.__BuildControlchkop()
            parser.AddParsedSubObject(opCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                              </td>" & vbCrLf & "                          </tr>" & vbCrLf & "                          <tr>" & vbCrLf & "                               <td >" & vbCrLf & "                                    </td>" & vbCrLf & "                              <td>" & vbCrLf & "                                  "))
            notListedCheck = Me.__BuildControlchkmsg()
            parser.AddParsedSubObject(notListedCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                 " & vbCrLf & "                              </td>" & vbCrLf & "                          </tr>" & vbCrLf & vbCrLf & "                            </table>" & vbCrLf & "                      <div style=""text-align:center"">" & vbCrLf & "                       "))
            saveButton = Me.__BuildControlbtnsaveins()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            closeButton = Me.__BuildControlbtnInsClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          </div>" & vbCrLf & "                       "))
            messageDiv = Me.__BuildControldivinsmsg()
            parser.AddParsedSubObject(messageDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBodyCover() As HtmlGenericControl
            Dim result As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.BodyCover = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "BodyCover"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "hideContent")
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim puncodeField As HtmlInputHidden
            Dim verifiedLabel As HtmlGenericControl
            Dim mobileText, emailText As HtmlInputText
            Dim doctorList As DropDownList
            Dim emiratesIdText As HtmlInputText
            Dim progress As UpdateProgress
            Dim messageDiv, appCountDiv, futureAppCountDiv, familyCountDiv As HtmlGenericControl
            Dim insSlnoField As HtmlInputHidden
            Dim payDiv, regDateSpan, regModeSpan As HtmlGenericControl
            Dim newPasswordText, confirmPasswordText As HtmlInputPassword
            Dim insuranceDiv, otpDiv As HtmlGenericControl
            Dim updateContactButton, updatePasswordButton As HtmlInputButton
            Dim addInsuranceDiv As HtmlGenericControl
            Dim ptnoField As HtmlInputHidden
            Dim bodyCoverDiv As HtmlGenericControl
            Dim otpRequiredField, mobileNumberField, mobileVerifiedField As HtmlInputHidden
            Dim displayNameText, familyNameText As HtmlInputText
            Dim verifyButton As HtmlInputButton
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            puncodeField = Me.__BuildControlhidpuncode()
            parser.AddParsedSubObject(puncodeField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  "))
            insSlnoField = Me.__BuildControlhidinsslno()
            parser.AddParsedSubObject(insSlnoField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            ptnoField = Me.__BuildControlhidptno()
            parser.AddParsedSubObject(ptnoField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            otpRequiredField = Me.__BuildControlhidOTPgenerationRequired()
            parser.AddParsedSubObject(otpRequiredField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   "))
            mobileNumberField = Me.__BuildControlhidmobilenumber()
            parser.AddParsedSubObject(mobileNumberField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
            mobileVerifiedField = Me.__BuildControlhidmobverified()
            parser.AddParsedSubObject(mobileVerifiedField)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8532, 426, True))
            displayNameText = Me.__BuildControltxtdisplayName()
            parser.AddParsedSubObject(displayNameText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8958, 289, True))
            familyNameText = Me.__BuildControltxtFamilyName()
            parser.AddParsedSubObject(familyNameText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div class=""clear"">" & vbCrLf & "                    </div>" & vbCrLf & "                    <div class=""option_box"" style=""width: 85%;"">" & vbCrLf & "                        <p>" & vbCrLf & "                            Mobile  "))
            verifyButton = Me.__BuildControlBtnVerify()
            parser.AddParsedSubObject(verifyButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                             "))
            verifiedLabel = Me.__BuildControllblverified()
            parser.AddParsedSubObject(verifiedLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </p>" & vbCrLf & "                        "))
            mobileText = Me.__BuildControltxtmobile()
            parser.AddParsedSubObject(mobileText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9247, 283, True))
            emailText = Me.__BuildControltxtEmail()
            parser.AddParsedSubObject(emailText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9530, 291, True))
            doctorList = Me.__BuildControlcmbFamilyDoctor()
            parser.AddParsedSubObject(doctorList)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9821, 316, True))
            emiratesIdText = Me.__BuildControltxtEmiratesID()
            parser.AddParsedSubObject(emiratesIdText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10137, 516, True))
            progress = Me.__BuildControlUpdateProgress2()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div class=""clear"">" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
            messageDiv = Me.__BuildControldivmessage()
            parser.AddParsedSubObject(messageDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10653, 488, True))
            appCountDiv = Me.__BuildControldivnoofapp()
            parser.AddParsedSubObject(appCountDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11141, 276, True))
            futureAppCountDiv = Me.__BuildControldivnooffutapp()
            parser.AddParsedSubObject(futureAppCountDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11417, 276, True))
            familyCountDiv = Me.__BuildControldivnooffamilymem()
            parser.AddParsedSubObject(familyCountDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11693, 328, True))
            payDiv = Me.__BuildControldivPay()
            parser.AddParsedSubObject(payDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12021, 308, True))
            regDateSpan = Me.__BuildControlspnregdate()
            parser.AddParsedSubObject(regDateSpan)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12329, 356, True))
            regModeSpan = Me.__BuildControlspnregmode()
            parser.AddParsedSubObject(regModeSpan)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12685, 464, True))
            newPasswordText = Me.__BuildControltxtnewpassword()
            parser.AddParsedSubObject(newPasswordText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div class=""option_box"" style=""width: 85%;"">" & vbCrLf & "                        <p>" & vbCrLf & "                            Confirm Password" & vbCrLf & "                        </p>" & vbCrLf & "                        "))
            confirmPasswordText = Me.__BuildControltxtconfirmpass()
            parser.AddParsedSubObject(confirmPasswordText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13149, 465, True))
            insuranceDiv = Me.__BuildControldivinsurance()
            parser.AddParsedSubObject(insuranceDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   " & vbCrLf & "                </div>" & vbCrLf & "                 "))
            otpDiv = Me.__BuildControldivOTP()
            parser.AddParsedSubObject(otpDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            updateContactButton = Me.__BuildControlupdatecontact()
            parser.AddParsedSubObject(updateContactButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            updatePasswordButton = Me.__BuildControlupdatepassword()
            parser.AddParsedSubObject(updatePasswordButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                  "))
            addInsuranceDiv = Me.__BuildControlDivAddIns()
            parser.AddParsedSubObject(addInsuranceDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 "))
            bodyCoverDiv = Me.__BuildControlBodyCover()
            parser.AddParsedSubObject(bodyCoverDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanle1() As UpdatePanel
            Dim result As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            Me.UpdatePanle1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15))
            ctrl.ID = "UpdatePanle1"
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim result As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            Me.form1 = ctrl
            ctrl.ID = "form1"
            Dim scriptManager As ScriptManager
            Dim updatePanel As UpdatePanel
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            scriptManager = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""content_box"">" & vbCrLf & "        <h2>Patient Profile</h2>" & vbCrLf & "        "))
            updatePanel = Me.__BuildControlUpdatePanle1()
            parser.AddParsedSubObject(updatePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div class=""clear"">" & vbCrLf & "        </div>" & vbCrLf & "      " & vbCrLf & "    </div>" & vbCrLf & "    "))
            result = ctrl
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As pp_userprofile_aspx)
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim form As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = Me.__BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            form = Me.__BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1485351423
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
