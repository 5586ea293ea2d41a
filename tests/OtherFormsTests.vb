''' <summary>
''' Tests FormSent, which lists the sent messages that it finds under SendSMS\&lt;user&gt;\Sent in
''' the registry: a Count value, plus To, Body and Result values numbered from 1. It also checks
''' that FormPb opens with its Sync button and list.
''' </summary>
Public Class OtherFormsTests

    <Fact>
    Sub SentItemsListNewestFirstAndShowARowsDetail()
        Dim sent As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SendSMS\bob\Sent")
        sent.SetValue("Count", "2")
        sent.SetValue("1To", "447700900011") : sent.SetValue("1Body", "First") : sent.SetValue("1Result", "sent 1")
        sent.SetValue("2To", "447700900012") : sent.SetValue("2Body", "Second") : sent.SetValue("2Result", "sent 2")

        Dim main As Form2 = LogIn("bob", "bob123")
        Dim dialog As FormSent = Opened(Of FormSent)(Sub() Raise(main.Button3, "OnClick", EventArgs.Empty))
        Dim rows As DataRowCollection = CType(dialog.DataGrid1.DataSource, DataSet).Tables("Messages sent").Rows
        ' The newest message comes first, so the rows read 2 then 1.
        Assert.Equal(New Object() {"2", "1"}, rows.Cast(Of DataRow)().Select(Function(row) row("Serial")))
        ' DataGridCell takes the row, then the column: row 1 is message 1 here.
        dialog.DataGrid1.CurrentCell = New DataGridCell(1, 0)
        Raise(dialog.DataGrid1, "OnClick", EventArgs.Empty)
        Assert.Equal("447700900011 First sent 1", dialog.Label2.Text & " " & dialog.Label3.Text & " " & dialog.Label4.Text)

        ' Sorted by a column header, oldest first: row 1 is now the second message.
        CType(CType(dialog.BindingContext(dialog.DataGrid1.DataSource, dialog.DataGrid1.DataMember), CurrencyManager).List, DataView).Sort = "Serial"
        Raise(dialog.DataGrid1, "OnClick", EventArgs.Empty)
        ' After sorting, the same row index holds message 2, so the details have to follow the
        ' sorted view rather than the table's order.
        Assert.Equal("447700900012 Second sent 2", dialog.Label2.Text & " " & dialog.Label3.Text & " " & dialog.Label4.Text)

        dialog.Button1.PerformClick()
        ' Button1 closes the dialog, which disposes it.
        Assert.True(dialog.IsDisposed)
    End Sub

    <Fact>
    Sub FormPbShowsItsSyncButtonAndList()
        Dim book As New FormPb
        book.Show()
        Assert.Equal("Sync", book.Button1.Text)
        Assert.True(book.ListView1.Visible)
    End Sub
End Class
