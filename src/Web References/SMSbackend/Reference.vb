Option Strict Off
Option Explicit On

Namespace SMSbackend

    '<remarks>Client of the SMS web service; its address is the SMSbackend.Service1 setting of App.config.</remarks>
    <System.Web.Services.WebServiceBindingAttribute(Name:="Service1Soap", [Namespace]:="http://tempuri.org/")> _
    Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        'Read before the first proxy is made: under Mono, making one turns the application's config into a web config.
        Private Shared ReadOnly ServiceUrl As String = System.Configuration.ConfigurationManager.AppSettings("SMSbackend.Service1")

        ''' <summary>
        ''' Every proxy takes its address from the shared ServiceUrl, which the type initializer
        ''' reads once per run, so App.config edits made after that have no effect; a missing key
        ''' leaves Url as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Url = ServiceUrl
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Login")> _
        Public Function Login(ByVal user As String, ByVal pass As String) As String
            ' Invoke blocks until the reply arrives and matches the array to this method's
            ' parameters by position, so the order stays user, pass; results(0) holds the returned
            ' value.
            Dim results() As Object = Me.Invoke("Login", New Object() {user, pass})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendSMS")> _
        Public Function SendSMS(ByVal user As String, ByVal pass As String, ByVal msg As String, ByVal mobile As String, ByVal msgtype As String, ByVal sender As String) As String
            ' The six arguments go in the order of the signature; swapping two would, for example,
            ' send the message text as the mobile number.
            Dim results() As Object = Me.Invoke("SendSMS", New Object() {user, pass, msg, mobile, msgtype, sender})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AddToPB")> _
        Public Function AddToPB(ByVal user As String, ByVal pass As String, ByVal name As String, ByVal mobile As String) As String
            Dim results() As Object = Me.Invoke("AddToPB", New Object() {user, pass, name, mobile})
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetPB")> _
        Public Function GetPB(ByVal user As String, ByVal pass As String) As String
            ' The whole phonebook arrives as one string, which phonebook.GetBook splits into lines
            ' and tab-separated fields.
            Dim results() As Object = Me.Invoke("GetPB", New Object() {user, pass})
            Return CType(results(0), String)
        End Function
    End Class
End Namespace
