Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Registry handles used only by Login when credentials are saved.
    ''' </summary>
    Dim regKey As Microsoft.Win32.RegistryKey
    Dim regSubKey As Microsoft.Win32.RegistryKey
    ''' <summary>
    ''' Set only by Login. The phonebook load, Button1's send and the child dialogs all reuse these,
    ''' so Login must run before the form loads, or Load skips the phonebook.
    ''' </summary>
    Dim Username, Password As String
    Dim mLen As Integer
    ''' <summary>
    ''' link is the address LinkLabel1 opens. Load sets a default, and Button1 swaps it based on the
    ''' reply code. i is shared as a loop counter and a remaining-characters count.
    ''' </summary>
    Dim i, link As Object
    ''' <summary>
    ''' The last recipient, with a "+" prefix, handed to FormAddPB by LinkLabel2.
    ''' </summary>
    Dim number As String
    ''' <summary>
    ''' Filled in by the caller. CustType "P" gets the longer message limits.
    ''' </summary>
    Public bal, CustType As String
    Public Verified As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Stores the credentials for this form. When save is True, it also writes them under the
    ''' current user's registry hive.
    ''' </summary>
    Public Sub Login(ByVal user As String, ByVal pass As String, ByVal save As Boolean)
        Username = user
        Password = pass
        If save = True Then
            regKey = Microsoft.Win32.Registry.CurrentUser
            ' CreateSubKey opens the key if it already exists, so saving again overwrites User and
            ' Pass.
            regSubKey = regKey.CreateSubKey("fenlaVo\Login")
            regSubKey.SetValue("User", Username)
            ' The password is kept encrypted for this Windows user; Form1 decrypts it.
            regSubKey.SetValue("Pass", ProtectedData.Protect(Encoding.UTF8.GetBytes(Password), Nothing, DataProtectionScope.CurrentUser))
            regSubKey.Close()
        End If

    End Sub
    ''' <summary>
    ''' Each phonebook entry is listed as "name &lt;number&gt;", which is the format Button1 parses
    ''' back.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button2.Hide()
        Button3.Hide()
        Button8.Hide()
        LinkLabel2.Hide()
        link = "http://www.fenlavo.example"
        If Username <> "" Then
            Dim pb As New phonebook
            pb.user = Username
            pb.pass = Password
            Label4.Text = "You have " & bal & " Credits Remaining"
            pb.GetBook()
            ' UBound gives the last index. The loop reads number(i) with the same index as
            ' name(i).
            For i = 0 To UBound(pb.name)
                ComboBox1.Items.Add(pb.name(i) & " <" & pb.number(i) & ">")
            Next

        End If

    End Sub
    ''' <summary>
    ''' End terminates the whole application, not just this form.
    ''' </summary>
    Private Sub Form2_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        End
    End Sub
    ''' <summary>
    ''' Recomputes the limit on every edit: plain text allows 160 for "P", otherwise 140. Any
    ''' character above code 128 switches to Unicode with 70 or 50. Example: CustType "P" with 75
    ''' characters, one of them accented, gives a limit of 70 and i = -5. The text is cut to 70 and
    ''' the label shows 0.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Label5.Text = "Message type : Plain Text"
        If CustType = "P" Then
            mLen = 160
        Else
            mLen = 140
        End If
        For i = 1 To Len(TextBox1.Text)
            If AscW(Mid(TextBox1.Text, i, 1)) > 128 Then
                Label5.Text = "Message type : Unicode"
                mLen = 70
                If CustType = "P" Then mLen = 70 Else mLen = 50
            End If
        Next
        i = mLen - Len(TextBox1.Text)
        If i <= 0 Then
            ' Keeps only the first mLen characters, so the recomputed remaining count becomes 0.
            TextBox1.Text = Mid(TextBox1.Text, 1, mLen)
            i = mLen - Len(TextBox1.Text)
        End If

        Label3.Text = i & " characters remaining"

    End Sub

    ''' <summary>
    ''' Builds the destination from the combo text. "Ann &lt;+44 20-1234&gt;" loses its trailing
    ''' "&gt;", and the part after the last "&lt;" is kept as "+44 20-1234". The cleanup below then
    ''' gives "44201234". Text typed with no "&lt;" goes straight to the cleanup.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sms As New SMSbackend.Service1
        Dim num As String
        num = ComboBox1.Text
        Replace(num, "+", "")
        If IsNumeric(num) = False AndAlso InStr(num, "<") > 0 Then
            num = Mid(num, 1, Len(num) - 1)
            num = Mid(num, InStrRev(num, "<") + 1, Len(num) + 1 - InStrRev(num, "<"))
        End If
        num = Replace(num, "+", "")
        num = Replace(num, "-", "")
        num = Replace(num, " ", "")
        num = Replace(num, "(", "")
        num = Replace(num, ")", "")
        ' The service reply is shown directly. Four known codes are replaced with readable
        ' messages, and other replies stay as returned.
        Label4.Text = sms.SendSMS(Username, Password, TextBox1.Text, num, "T", "")
        If Label4.Text = "NOROUTE" Then
            Label4.Text = "Route not supported"
            LinkLabel1.Text = "Click here to view our coverage list"
            link = "http://www.fenlavo.example/cost.asp"
        End If
        If Label4.Text = "UNVERIFIED" Then
            Label4.Text = "Your account is not verified yet"
            LinkLabel1.Text = "Account unverified, click here to verify"
            link = "http://www.fenlavo.example/verify.asp"
        End If
        If Label4.Text = "NOMONEY" Then
            Label4.Text = "You do not have enough balance left"
            LinkLabel1.Text = "You are out of credits. Click here to Buy"
            link = "http://www.fenlavo.example/buy.asp"
        End If
        If Label4.Text = "AUTHERR" Then
            Label4.Text = "Unauthorised access. Please Exit application and start again"
        End If
        ' The save-to-phonebook link appears after every send, whatever the reply.
        LinkLabel2.Show()
        LinkLabel2.Text = "Click here to save +" & num & " to your phonebook"
        number = "+" & num
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Reloads the phonebook, clearing the list first so entries are not added twice.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If Username <> "" Then
            Dim pb As New phonebook
            pb.user = Username
            pb.pass = Password
            pb.GetBook()
            ComboBox1.Items.Clear()
            For i = 0 To UBound(pb.name)
                ComboBox1.Items.Add(pb.name(i) & " <" & pb.number(i) & ">")
            Next
        End If
    End Sub

    ''' <summary>
    ''' FormSent receives only the username.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim dialog As New FormSent
        dialog.Username = Username
        dialog.Show()

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        MsgBox("Visit http://www.fenlavo.example for more info" & vbCr & "all (c) reserved www.fenlavo.example")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        End
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim dialog As New FormAddPB
        dialog.Username = Username
        dialog.Password = Password
        dialog.Show()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens whichever address Load or the last send left in link.
        Process.Start(link)

    End Sub

    ''' <summary>
    ''' Like Button7, but the dialog also gets the last recipient's number.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim dialog As New FormAddPB
        dialog.Username = Username
        dialog.number = number
        dialog.Password = Password
        dialog.Show()
    End Sub

End Class
