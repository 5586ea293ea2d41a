''' <summary>
''' The login window that starts the program: a right login opens Form2, a wrong one stays here.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#End Region

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form2.Login saves the login here when "Remember me" is ticked.
        Dim regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("fenlaVo\Login")
        If Not regKey Is Nothing Then
            TextBox1.Text = regKey.GetValue("User", "")
            Dim pass As Object = regKey.GetValue("Pass", "")
            ' Form2.Login saves the password encrypted for this user; a plain one from an older save is shown as it is.
            If TypeOf pass Is Byte() Then pass = Encoding.UTF8.GetString(ProtectedData.Unprotect(pass, Nothing, DataProtectionScope.CurrentUser))
            TextBox2.Text = pass
            regKey.Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Request As SMSbackend.Service1 = New SMSbackend.Service1
        ' The answer is "AUTHERR" or "credits,CustType,verified", e.g. "25,P,1".
        Dim strResponse As String = Request.Login(TextBox1.Text, TextBox2.Text)
        If strResponse = "AUTHERR" Then MsgBox("Wrong user name or password, please try again") : Exit Sub

        Dim answer() As String = Split(strResponse, ",")
        Dim main As New Form2
        main.Login(TextBox1.Text, TextBox2.Text, CheckBox1.Checked)
        main.bal = answer(0)
        main.CustType = answer(1)
        main.Verified = (answer(2) = "1")
        main.Show()
        Me.Hide()
    End Sub
End Class
