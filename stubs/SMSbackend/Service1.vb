' Stand-in for the SMS web service (Service1) that the program's SMSbackend.Service1 calls. It answers
' the SOAP 1.1 requests for Login, SendSMS, AddToPB and GetPB from the accounts and covered country
' prefixes in accounts.txt, and keeps credits and phonebooks in memory while it runs.
Module Service1

    Class Account
        Public Pass, CustType As String
        Public Credits As Integer
        Public Verified As Boolean
        Public Book As New List(Of String)
    End Class

    Const Soap As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Const Tempuri As String = "http://tempuri.org/"
    ReadOnly Accounts As New Dictionary(Of String, Account)
    ReadOnly Prefixes As New List(Of String)

    Sub Main()
        For Each line As String In IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "accounts.txt"))
            If line.StartsWith("#") OrElse line.Trim() = "" Then Continue For
            Dim fields() As String = Split(line.Trim(), ",")
            If fields.Length = 5 Then
                Accounts(fields(0)) = New Account With {.Pass = fields(1), .Credits = CInt(fields(2)), .CustType = fields(3), .Verified = (fields(4) = "1")}
            Else
                Prefixes.Add(fields(0))
            End If
        Next

        Dim listener As New Net.HttpListener
        listener.Prefixes.Add(New Uri(Configuration.ConfigurationManager.AppSettings("SMSbackend.Service1")).GetLeftPart(UriPartial.Authority) & "/")
        listener.Start()
        Console.WriteLine("SMS web service stand-in listening")
        Do
            Dim context As Net.HttpListenerContext = listener.GetContext()
            Dim request As New Xml.XmlDocument
            request.Load(context.Request.InputStream)
            Dim method As Xml.XmlElement = request.GetElementsByTagName("Body", Soap)(0).SelectSingleNode("*")
            Dim reply As String = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & Soap & """><soap:Body>" &
                "<" & method.LocalName & "Response xmlns=""" & Tempuri & """><" & method.LocalName & "Result>" &
                Security.SecurityElement.Escape(Answer(method)) &
                "</" & method.LocalName & "Result></" & method.LocalName & "Response></soap:Body></soap:Envelope>"
            Dim body() As Byte = Text.Encoding.UTF8.GetBytes(reply)
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        Loop
    End Sub

    ' A parameter of the call; the proxy leaves out one that is Nothing.
    Function Arg(ByVal method As Xml.XmlElement, ByVal name As String) As String
        If method(name, Tempuri) Is Nothing Then Return ""
        Return method(name, Tempuri).InnerText
    End Function

    Function Answer(ByVal method As Xml.XmlElement) As String
        Dim account As Account = Nothing
        Dim known As Boolean = Accounts.TryGetValue(Arg(method, "user"), account) AndAlso account.Pass = Arg(method, "pass")
        Dim mobile As String = Arg(method, "mobile")
        Select Case method.LocalName
            Case "Login"
                If Not known Then Return "AUTHERR"
                Return account.Credits & "," & account.CustType & "," & If(account.Verified, "1", "0")
            Case "SendSMS"
                If Not known Then Return "AUTHERR"
                If Not account.Verified Then Return "UNVERIFIED"
                If Not Prefixes.Exists(Function(prefix) mobile.StartsWith(prefix)) Then Return "NOROUTE"
                If account.Credits <= 0 Then Return "NOMONEY"
                account.Credits -= 1
                Console.WriteLine("SMS to +" & mobile & ": " & Arg(method, "msg"))
                Return "Message sent to +" & mobile & ". You have " & account.Credits & " Credits Remaining"
            Case "AddToPB"
                If Not known Then Return "UNAUTH"
                If Arg(method, "name") = "" OrElse Not Text.RegularExpressions.Regex.IsMatch(mobile, "^[0-9]+$") Then Return "INVALID"
                account.Book.Add(Arg(method, "name") & vbTab & mobile)
                Return "1"
            Case "GetPB"
                If Not known Then Return ""
                Return Join(account.Book.ToArray(), vbLf)
        End Select
        Return ""
    End Function
End Module
