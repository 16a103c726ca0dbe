Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Configuration
Imports System.Net.Mail
Imports System.Web.Hosting
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The portal's common functions: log, browser scripts, dates, files, mail and HTTP requests.</summary>
    Public Class GenFunction

        Private Shared ReadOnly logLock As New Object()

        ''' <summary>Appends the message and the exception to the log file that the LogFile setting names.</summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userCode As String, ByVal source As String)
            Dim logFile As String = ConfigurationManager.AppSettings("LogFile")
            If logFile.StartsWith("~") Then logFile = HostingEnvironment.MapPath(logFile)
            Dim entry As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & message
            If userCode <> "" Then entry &= " User : " & userCode
            If source <> "" Then entry &= " Source : " & source
            If ex IsNot Nothing Then entry &= Environment.NewLine & ex.ToString()
            SyncLock logLock
                File.AppendAllText(logFile, entry & Environment.NewLine)
            End SyncLock
        End Sub

        ''' <summary>Runs the script in the browser once the page or the UpdatePanel's partial postback has loaded;
        ''' with everyTime False the same script is registered once a request.</summary>
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal everyTime As Boolean)
            Dim key As String = If(everyTime, Guid.NewGuid().ToString(), script)
            ScriptManager.RegisterStartupScript(page, page.GetType(), key, script, True)
        End Sub

        Public Function GetDateString(ByVal value As Object, ByVal format As String) As String
            Return Convert.ToDateTime(value).ToString(format, CultureInfo.InvariantCulture)
        End Function

        Public Function ReadFile(ByVal path As String) As String
            Return File.ReadAllText(path)
        End Function

        ''' <summary>Sends an HTML mail through Web.config's mail settings; a failure is logged.</summary>
        Public Sub SendMail(ByVal toAddress As String, ByVal subject As String, ByVal htmlBody As String, ByVal cc As String, ByVal bcc As String)
            Try
                Dim smtp As SmtpSection = CType(ConfigurationManager.GetSection("system.net/mailSettings/smtp"), SmtpSection)
                Using mail As New MailMessage(smtp.From, toAddress, subject, htmlBody)
                    mail.IsBodyHtml = True
                    If cc <> "" Then mail.CC.Add(cc)
                    If bcc <> "" Then mail.Bcc.Add(bcc)
                    Using client As New SmtpClient() With {.DeliveryMethod = smtp.DeliveryMethod}
                        If smtp.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory Then
                            client.PickupDirectoryLocation = smtp.SpecifiedPickupDirectory.PickupDirectoryLocation
                        End If
                        client.Send(mail)
                    End Using
                End Using
            Catch ex As Exception
                AddToLogFile("Method : SendMail , Exception: " & ex.Message & " To : " & toAddress, ex, "", "")
            End Try
        End Sub

        ''' <summary>Sends the HTTP request (data as the body of a request other than GET) and hands back the answer's text;
        ''' an empty URL or a failure is logged.</summary>
        Public Sub SendRequest(ByVal url As String, ByVal data As String, ByVal method As String, ByRef response As String, ByVal headers As Specialized.NameValueCollection)
            Try
                If url = "" Then Throw New ArgumentException("No URL to send the request to.")
                Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
                request.Method = method
                If headers IsNot Nothing Then request.Headers.Add(headers)
                If data <> "" AndAlso method.ToUpperInvariant() <> "GET" Then
                    Dim body As Byte() = Text.Encoding.UTF8.GetBytes(data)
                    request.ContentType = "application/x-www-form-urlencoded"
                    Using stream As Stream = request.GetRequestStream()
                        stream.Write(body, 0, body.Length)
                    End Using
                End If
                Using answer As WebResponse = request.GetResponse(), reader As New StreamReader(answer.GetResponseStream())
                    response = reader.ReadToEnd()
                End Using
            Catch ex As Exception
                AddToLogFile("Method : SendRequest , Exception: " & ex.Message & " URL : " & url, ex, "", "")
            End Try
        End Sub

    End Class

End Namespace
