' Lists a user's sent messages from HKEY_CURRENT_USER\SendSMS\<Username>\Sent, where Count gives
' the number of entries and entry n keeps nTo, nBody and nResult. Username must be set before
' Load, which copies every entry into a bound DataTable. Grid events pass the current row to
' ShowDetail, which reads that entry back into the labels. Option Strict Off lets the Object
' counters mix with numbers and strings.
Option Strict Off
Option Explicit On 
Imports Microsoft.Win32

Public Class FormSent
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

#End Region

    Public Username As String
    ''' <summary>
    ''' Stays Nothing until Load runs, and ShowDetail checks for that.
    ''' </summary>
    Private Table As DataTable
    Private ds As New DataSet()


    Private Sub FormSent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The name "Messages sent" must match both the binding in SetDataBinding and the table
        ' style's MappingName.
        Table = New DataTable("Messages sent")
        Dim Column1 As DataColumn = New DataColumn("Serial")
        Column1.DataType = System.Type.GetType("System.String")
        Table.Columns.Add(Column1)
        Dim Column2 As DataColumn = New DataColumn("To")
        Column1.DataType = System.Type.GetType("System.String")
        Table.Columns.Add(Column2)
        Dim Column3 As DataColumn = New DataColumn("Body")
        Column1.DataType = System.Type.GetType("System.String")
        Table.Columns.Add(Column3)
        Dim Column4 As DataColumn = New DataColumn("Response")
        Column1.DataType = System.Type.GetType("System.String")
        Table.Columns.Add(Column4)

        Dim RegKey As RegistryKey

        RegKey = Registry.CurrentUser

        ' CreateSubKey opens the key or makes it, so a new user gets an empty key; a missing Count
        ' reads as 0 through Val and no rows are added.
        RegKey = RegKey.CreateSubKey("SendSMS\" & Username & "\Sent")

        Dim i As Object = Val(RegKey.GetValue("Count"))
        ' Counts down from Count to 1, so with Count 3 the rows hold serials 3, 2 and 1, newest
        ' entry first.
        Do Until i = 0
            Dim Row As DataRow = Table.NewRow()
            Row.Item("Serial") = i
            Row.Item("To") = RegKey.GetValue(i & "To")
            Row.Item("Body") = RegKey.GetValue(i & "Body")
            Row.Item("Response") = RegKey.GetValue(i & "Result")
            i = i - 1
            Table.Rows.Add(Row)
        Loop
        ds = New DataSet
        ds.Tables.Add(Table)

        DataGrid1.SetDataBinding(ds, "Messages sent")


        ' Adding a style whose MappingName matches the bound table makes the grid create one
        ' column style per column, so indexes 0 to 3 below are Serial, To, Body and Response.
        Dim ts1 As New DataGridTableStyle
        ts1.MappingName = "Messages sent"

        DataGrid1.TableStyles.Add(ts1)

        DataGrid1.TableStyles("Messages Sent").GridColumnStyles(0).Width = 50
        DataGrid1.TableStyles("Messages sent").GridColumnStyles(1).Width = 100
        DataGrid1.TableStyles("Messages sent").GridColumnStyles(2).Width = 300
        DataGrid1.TableStyles("Messages sent").GridColumnStyles(3).Width = 100

        RegKey.Close()
        RegKey = Nothing
    End Sub




    ''' <summary>
    ''' Maps a grid row back to its registry entry by the row's Serial, so a grid sorted by a
    ''' column header still shows the clicked message. A row past the last one maps to entry 0,
    ''' which holds nothing.
    ''' </summary>
    Private Sub ShowDetail(ByVal Count As Object)
        ' The designer's Location raises LocationChanged in the constructor, before Username is set
        ' and Load fills the grid.
        If Table Is Nothing Then Exit Sub
        Dim RegKey As RegistryKey

        RegKey = Registry.CurrentUser
        RegKey = RegKey.CreateSubKey("SendSMS\" & Username & "\Sent")

        ' Column 0 is read through the grid, so its current sort is honoured; with three messages
        ' unsorted, row 0 yields Serial 3.
        If Count < Table.DefaultView.Count Then Count = DataGrid1(Count, 0) Else Count = 0
        Label2.Text = RegKey.GetValue(Count & "To")
        Label3.Text = RegKey.GetValue(Count & "Body")
        Label4.Text = RegKey.GetValue(Count & "Result")
        RegKey.Close()
    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid1.Navigate
        ShowDetail(DataGrid1.CurrentCell.RowNumber)

    End Sub


    Private Sub DataGrid1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.Click
        ShowDetail(DataGrid1.CurrentCell.RowNumber)
    End Sub

    Private Sub DataGrid1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.LocationChanged
        ShowDetail(DataGrid1.CurrentCell.RowNumber)
    End Sub

    ''' <summary>
    ''' Hovering refreshes the details from the current cell, not from the row under the pointer.
    ''' </summary>
    Private Sub DataGrid1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGrid1.MouseHover
        ShowDetail(DataGrid1.CurrentCell.RowNumber)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
