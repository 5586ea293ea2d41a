Public Class LoginTests

    <Fact>
    Sub WrongLoginStaysAndRightLoginOpensForm2WithCredits()
        Dim window As New Form1
        window.Show()
        Assert.Equal("Wrong user name or password, please try again", Message(Sub() Assert.Null(LogIn(window, "alice", "wrong"))))
        Assert.True(window.Visible)

        Dim main As Form2 = LogIn(window, "alice", "alice123")
        Assert.False(window.Visible)
        Assert.Equal("You have 25 Credits Remaining", main.Label4.Text)
        Assert.Equal("P", main.CustType)
        Assert.True(main.Verified)
    End Sub
End Class
