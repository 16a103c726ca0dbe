' STAND-IN for the hospital's SMS gateway, which is not part of this project.
' A small HTTP server on 127.0.0.1 that takes the page's GET ?AuthId=&Mobileno=&Message=, appends one line
' "Mobileno<TAB>Message" to the record file for a test or a person to read, and answers 200.
' Usage: SmsGateway <listen prefix, e.g. http://127.0.0.1:8092/> <record file>
Imports System.IO
Imports System.Net

Module Program

    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add(args(0))
        listener.Start()
        Console.WriteLine("SMS gateway stand-in on " & args(0) & ", recording to " & args(1))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim query = context.Request.QueryString
            File.AppendAllText(args(1), query("Mobileno") & vbTab & query("Message") & vbLf)
            Dim answer As Byte() = Text.Encoding.UTF8.GetBytes("OK")
            context.Response.StatusCode = 200
            context.Response.OutputStream.Write(answer, 0, answer.Length)
            context.Response.Close()
        Loop
    End Sub

End Module
