Imports System.ComponentModel
Imports System.Data.OleDb
Public Class Main

    ''' <summary>
    ''' The connection string is built once, when the form is created, so a DataBasePath changed
    ''' later in Setting reaches only Main forms created after the change.
    ''' </summary>
    Dim DBstr As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data source=" & My.Settings.DataBasePath
    ''' <summary>
    ''' Every query on this form uses this one connection; an adapter's Fill opens and closes it
    ''' when it is closed, and Button2 opens it itself.
    ''' </summary>
    Dim conn As New OleDbConnection(DBstr)

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres the form on the primary screen, 20 pixels above the middle: a 1920×1080 screen
        ' and an 800×600 form give (560, 220).
        Me.Location = New Point(Math.Round((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2, 0), Math.Round((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2 - 20, 0))
        ReadChoices()
    End Sub

    ''' <summary>
    ''' 工程分類 offers the lines of Revonation_List.txt; 空間 follows the category order of
    ''' Room_Sort.txt: 整層 itself, and each other category's names in Room_List.
    ''' </summary>
    Private Sub ReadChoices()
        ' Both lists are cleared before refilling, so the reload after each editing dialog does
        ' not add items twice.
        Column2.Items.Clear()
        Column2.Items.AddRange(System.IO.File.ReadAllLines(Application.StartupPath & "\Revonation_List.txt"))
        Column1.Items.Clear()
        For Each sort As String In System.IO.File.ReadAllLines(Application.StartupPath & "\Room_Sort.txt")
            ' 整層 is a choice by itself and is not looked up; every other line is a category
            ' replaced by its names, so the lines 臥室, 整層 with one 臥室 row 主臥室 give 主臥室, 整層.
            If sort = "整層" Then
                Column1.Items.Add(sort)
            Else
                Dim objDataAdapter As New OleDbDataAdapter("SELECT 名稱 FROM Room_List where 類型=?", conn)
                Dim roomNames As New DataSet("Room_List")
                objDataAdapter.SelectCommand.Parameters.AddWithValue("?", sort)
                objDataAdapter.Fill(roomNames, "Room_List")
                For Each row As DataRow In roomNames.Tables("Room_List").Rows
                    Column1.Items.Add(row("名稱"))
                Next
                objDataAdapter.Dispose()
            End If
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim SearchCommand_QD As New OleDbDataAdapter("SELECT * FROM Quotation_Data where 報價單編號=?", conn)
        Dim DDSet_QD As New DataSet("Quotation_Data")
        SearchCommand_QD.SelectCommand.Parameters.AddWithValue("?", TextBox3.Text)
        SearchCommand_QD.Fill(DDSet_QD, "Quotation_Data")
        SearchCommand_QD.Dispose()

        ' A number that has no rows starts a new quotation.
        DataGridView1.Rows.Clear()
        For Each row As DataRow In DDSet_QD.Tables("Quotation_Data").Rows
            ' Every row writes the year and customer again, so the last row's values stay; a
            ' number with no rows leaves both boxes as they were.
            TextBox1.Text = row("年度")
            TextBox2.Text = row("客戶名稱")
            DataGridView1.Rows.Add(row("空間"), row("工程分類"), row("工程名稱"), row("單位"), row("數量"), row("單價"), row("總價"))
        Next
    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' 總價 = 數量 × 單價
        If e.RowIndex >= 0 AndAlso (e.ColumnIndex = 4 OrElse e.ColumnIndex = 5) Then
            Dim row As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
            row.Cells(6).Value = Val(row.Cells(4).Value) * Val(row.Cells(5).Value)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' An empty string equals vbNullString in Visual Basic's comparison, so any empty box stops
        ' the save.
        If TextBox1.Text = vbNullString Or TextBox2.Text = vbNullString Or TextBox3.Text = vbNullString Then
            MsgBox("請輸入年度、客戶名稱及報價單號", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Commits the cell still being edited, so its value is in the grid before it is read.
        DataGridView1.EndEdit()

        conn.Open()
        ' The quotation's rows are replaced by the grid's rows.
        Dim cmd As New OleDbCommand("Delete From Quotation_Data where 報價單編號=?", conn)
        cmd.Parameters.AddWithValue("?", TextBox3.Text)
        cmd.ExecuteNonQuery()
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Not row.IsNewRow Then
                Dim insert As New OleDbCommand("Insert Into Quotation_Data(年度,客戶名稱,報價單編號,空間,工程分類,工程名稱,單位,數量,單價,總價)Values(?,?,?,?,?,?,?,?,?,?)", conn)
                insert.Parameters.AddWithValue("?", TextBox1.Text)
                insert.Parameters.AddWithValue("?", TextBox2.Text)
                insert.Parameters.AddWithValue("?", TextBox3.Text)
                For i As Integer = 0 To 3
                    insert.Parameters.AddWithValue("?", CStr(row.Cells(i).Value))
                Next
                For i As Integer = 4 To 6
                    insert.Parameters.AddWithValue("?", Val(row.Cells(i).Value))
                Next
                insert.ExecuteNonQuery()
            End If
        Next
        conn.Close()
        MsgBox("儲存完成")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        RSortEdit.ShowDialog()
        ReadChoices()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Room.ShowDialog()
        ReadChoices()
    End Sub

    Private Sub Main_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        Me.Dispose()
    End Sub
End Class
