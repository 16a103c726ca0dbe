' STAND-IN for the portal's log-in page, which is not part of this project.
' It checks no password: for the portal user code in ?user= (and the hospital code in ?ho=, HO1 when left out)
' it fills the session as the log-in page does and sends the browser on to the profile page.
Imports System.Web
Imports System.Web.SessionState

Public Class SignInStandIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim user As String = context.Request.QueryString("user")
        If String.IsNullOrEmpty(user) Then
            context.Response.StatusCode = 400
            context.Response.Write("Give the portal user code: ?user=PU0001&ho=HO1")
            Return
        End If
        context.Session("PortalUserCode") = user
        context.Session("HoCode") = If(context.Request.QueryString("ho"), "HO1")
        context.Session("UserCode") = user
        context.Response.Redirect("~/PP/UserProfile.aspx", False)
    End Sub

End Class
