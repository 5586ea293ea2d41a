''' <summary>
''' Tests Form2 by logging in through Form1 with the Ui helpers, then clicking its buttons and
''' reading its labels, combo box and message boxes. The Service field is a proxy of its own that
''' adds contacts straight on the server, before login or before a reload. Contacts stay on the
''' server from test to test, so the tests that check a whole list use carol and dave, whom no other
''' test adds to; alice's tests only check the contact they added.
''' </summary>
Public Class Form2Tests

    ReadOnly Service As New SMSbackend.Service1

    <Fact>
    Sub LoadShowsCreditsAndEveryContact()
        ' The contacts are added before login, so Form2 has to fetch the phonebook when it loads,
        ' with no reload click.
        Service.AddToPB("carol", "carol123", "Ann", "447700900001")
        Service.AddToPB("carol", "carol123", "Ben", "447700900002")
        Dim main As Form2 = LogIn("carol", "carol123")
        Assert.Equal("You have 10 Credits Remaining", main.Label4.Text)
        ' Each item is the name followed by the number in angle brackets, in the order the
        ' contacts were added.
        Assert.Equal(New Object() {"Ann <447700900001>", "Ben <447700900002>"}, main.ComboBox1.Items.Cast(Of Object)())
    End Sub

    <Fact>
    Sub ReloadShowsEveryContactTheLastIncluded()
        Dim main As Form2 = LogIn("dave", "dave123")
        Assert.Empty(main.ComboBox1.Items)
        Service.AddToPB("dave", "dave123", "Cid", "447700900003")
        Service.AddToPB("dave", "dave123", "Dee", "447700900004")
        ' Button4 fetches the book again, and both new contacts must be listed, so a loop that
        ' stops one line early fails here.
        main.Button4.PerformClick()
        Assert.Equal(New Object() {"Cid <447700900003>", "Dee <447700900004>"}, main.ComboBox1.Items.Cast(Of Object)())
    End Sub

    <Fact>
    Sub CharacterCountFollowsTypeAndCutsAtTheLimit()
        Dim main As Form2 = LogIn("alice", "alice123")
        main.TextBox1.Text = "Hello"
        ' Five plain characters against a 160 limit leave 155.
        Assert.Equal("155 characters remaining", main.Label3.Text)
        Assert.Equal("Message type : Plain Text", main.Label5.Text)
        ' Typing past the limit cuts the text: 170 characters become 160, which leaves 0.
        main.TextBox1.Text = New String("x"c, 170)
        Assert.Equal(160, main.TextBox1.Text.Length)
        Assert.Equal("0 characters remaining", main.Label3.Text)
        main.TextBox1.Text = "Привет"
        ' Cyrillic makes the message Unicode, with a limit of 70 for alice: 70 − 6 = 64.
        Assert.Equal("64 characters remaining", main.Label3.Text)
        Assert.Equal("Message type : Unicode", main.Label5.Text)

        Dim other As Form2 = LogIn("bob", "bob123")
        other.TextBox1.Text = New String("x"c, 150)
        ' bob's limits are lower than alice's, 140 plain and 50 Unicode, so the limits depend on
        ' the account; a single é is enough to switch to Unicode.
        Assert.Equal(140, other.TextBox1.Text.Length)
        other.TextBox1.Text = New String("é"c, 60)
        Assert.Equal(50, other.TextBox1.Text.Length)
        Assert.Equal("Message type : Unicode", other.Label5.Text)
    End Sub

    <Fact>
    Sub SendToAContactOrATypedNumberOffersToSaveIt()
        Service.AddToPB("alice", "alice123", "Eve", "447700900005")
        Dim main As Form2 = LogIn("alice", "alice123")
        ' Picking a contact sends to the number inside the angle brackets.
        main.ComboBox1.SelectedItem = "Eve <447700900005>"
        main.TextBox1.Text = "Hello Eve"
        main.Button1.PerformClick()
        Assert.StartsWith("Message sent to +447700900005.", main.Label4.Text)
        Assert.True(main.LinkLabel2.Visible)
        Assert.Equal("Click here to save +447700900005 to your phonebook", main.LinkLabel2.Text)

        main.ComboBox1.Text = "+44 (7700) 900-006"
        main.Button1.PerformClick()
        ' A typed number loses its spaces, brackets and dashes before sending: +44 (7700) 900-006
        ' goes out as 447700900006.
        Assert.StartsWith("Message sent to +447700900006.", main.Label4.Text)
    End Sub

    <Theory>
    <InlineData("alice", "alice123", "+86 139 0000 0000", "Route not supported", "Click here to view our coverage list", "http://www.fenlavo.example/cost.asp")>
    <InlineData("carol", "carol123", "+447700900007", "Your account is not verified yet", "Account unverified, click here to verify", "http://www.fenlavo.example/verify.asp")>
    <InlineData("dave", "dave123", "+447700900007", "You do not have enough balance left", "You are out of credits. Click here to Buy", "http://www.fenlavo.example/buy.asp")>
    <InlineData("alice", "changed", "+447700900007", "Unauthorised access. Please Exit application and start again", "fenlaVo", "http://www.fenlavo.example")>
    Sub RefusalsShowTheirSentenceAndSiteLink(ByVal user As String, ByVal pass As String, ByVal number As String, ByVal sentence As String, ByVal linkText As String, ByVal siteLink As String)
        ' This skips Form1 and calls Form2.Login directly, so a wrong password ("changed") still
        ' opens Form2 and only the send reports it.
        Dim main As New Form2
        main.Login(user, pass, False)
        main.Show()
        main.ComboBox1.Text = number
        main.Button1.PerformClick()
        Assert.Equal(sentence, main.Label4.Text)
        Assert.Equal(linkText, main.LinkLabel1.Text)
        ' Link reads Form2's private link field, which holds the address that the site link opens
        ' for this refusal.
        Assert.Equal(siteLink, Link(main))
    End Sub

    <Fact>
    Sub AboutTellsTheSite()
        Dim main As Form2 = LogIn("bob", "bob123")
        ' vbCr separates the two lines of the About box.
        Assert.Equal("Visit http://www.fenlavo.example for more info" & vbCr & "all (c) reserved www.fenlavo.example", Message(Sub() main.Button5.PerformClick()))
    End Sub
End Class
