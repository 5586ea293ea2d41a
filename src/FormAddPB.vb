''' <summary>
''' Adds a named contact to the user's remote phonebook through SMSbackend.Service1. The caller sets
''' Username, Password and number before showing the form. Load copies number into the phone box.
''' Button1 then cleans and checks both boxes, sends them with AddToPB and reports the answer.
''' </summary>
Public Class FormAddPB
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#End Region

    Private Sub FormAddPB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Load runs once, so number must be set before the form is shown.
        TextBox2.Text = number

    End Sub
    Public Username As String
    Public Password As String
    Public number As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strResponse As String
        ' Formatting is stripped so that "+1 (555) 123-4567" becomes "15551234567", which
        ' IsNumeric accepts.
        TextBox2.Text = Replace(TextBox2.Text, "+", "")
        TextBox2.Text = Replace(TextBox2.Text, " ", "")
        TextBox2.Text = Replace(TextBox2.Text, "(", "")
        TextBox2.Text = Replace(TextBox2.Text, ")", "")
        TextBox2.Text = Replace(TextBox2.Text, "-", "")

        If Not IsNumeric(TextBox2.Text) Then MsgBox("Phone number is invalid, only + and numbers are allowed") : Exit Sub

        If TextBox1.Text = "" Then MsgBox("You must enter a name") : Exit Sub

        Dim Request As SMSbackend.Service1 = New SMSbackend.Service1

        strResponse = Request.AddToPB(Username, Password, TextBox1.Text, TextBox2.Text)

        ' Only "1" means success; the stripped plus is restored for display and both boxes clear
        ' for the next entry. Answers other than the three checked here show nothing.
        If strResponse = "1" Then MsgBox("Added contact " & TextBox1.Text & " with mobile number +" & TextBox2.Text & vbCr & "You may add more contacts now") : TextBox1.Text = "" : TextBox2.Text = ""

        If strResponse = "UNAUTH" Then MsgBox("The server found problems in your login details. Please exit this application and login again.")

        If strResponse = "INVALID" Then MsgBox("Please recheck your entries and try again.")

    End Sub

    Private Sub FormAddPB_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed

    End Sub
End Class
