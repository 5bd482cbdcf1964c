' Edits two linked lists: an ordered list of room types kept in Room_Sort.txt, and the room names
' stored for the selected type in the Room_List table of an Access database reached over OLE DB.
' The type list is loaded, reordered and saved back to the file on close. Changing the selected
' type reloads the names for that type, except for 整層, which unbinds and disables the name list
' and its two buttons. The add-name and delete-name buttons open the shared connection, run one
' parameterised command, reload the names and close the connection again.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.IO

Public Class Room
    ''' <summary>
    ''' The database path comes from application settings, and the single connection below is shared
    ''' by every query in this form.
    ''' </summary>
    Dim DBstr As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data source=" & My.Settings.DataBasePath
    Dim conn As OleDbConnection = New OleDbConnection(DBstr)
    Private Sub Room_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The file must exist; index 0 is selected below when it holds at least one line.
        Dim lines() As String = System.IO.File.ReadAllLines(Application.StartupPath & "\Room_Sort.txt")
        ListBox1.Items.Clear()
        Me.ListBox1.Items.AddRange(lines)
        Me.Location = New System.Drawing.Point(MousePosition.X - 50, MousePosition.Y - 200)
        If ListBox1.Items.Count > 0 Then
            Me.ListBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim index As Integer = ListBox1.SelectedIndex
        If index <= 0 Then
            MsgBox("已移到最上面")
            Exit Sub
        Else
            ' Swap with the item above: removing it shifts the selected item to index - 1, and
            ' reinserting it at index puts it just below. Example: selected at 3, item 2 comes out
            ' and goes back in at 3, so the selection ends at 2.
            Dim text As String = CType(ListBox1.Items(ListBox1.SelectedIndex - 1), String)
            Me.ListBox1.Items.RemoveAt(index - 1)
            Me.ListBox1.Items.Insert(index, text)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim index As Integer = ListBox1.SelectedIndex
        ' An index of -1 (nothing selected) and the last index both stop here. Or evaluates both
        ' sides, but neither side can throw.
        If index < 0 Or index >= ListBox1.Items.Count - 1 Then
            MsgBox("已移到最下面")
            Exit Sub
        Else
            Dim text As String = CType(ListBox1.Items(ListBox1.SelectedIndex + 1), String)
            Me.ListBox1.Items.RemoveAt(index + 1)
            Me.ListBox1.Items.Insert(index, text)
            ' Setting the selection raises SelectedIndexChanged, so the room names reload for the
            ' type now selected.
            Me.ListBox1.SelectedIndex = index + 1
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim strInput As String = InputBox("請輸入新增項目名稱")
        If strInput = "" Then
            Exit Sub
        End If
        ListBox1.Items.Add(strInput)
        ' Selecting the new last item raises SelectedIndexChanged, which queries names for the new
        ' type. The query returns no rows unless the table already holds that type.
        Me.ListBox1.SelectedIndex = Me.ListBox1.Items.Count - 1
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Removal matches by value, so when type names are duplicated the first equal entry is
        ' removed.
        ListBox1.Items.Remove(ListBox1.SelectedItem)
    End Sub

    Private Sub Room_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        ' Deleting the file and then opening it in append mode yields a fresh file in the current
        ' order, which Room_Load reads back next time.
        My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Room_Sort.txt")
        ' 開啟檔案
        Dim stream As New IO.StreamWriter(Application.StartupPath & "\Room_Sort.txt", True)
        ' 將listbox每一行的項目資料寫入檔案
        For I As Integer = 0 To ListBox1.Items.Count - 1
            stream.WriteLine(ListBox1.Items(I))
        Next
        stream.Close()
        conn.Close()
        Me.Dispose()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' This handler runs whenever the selection changes, including when Load selects index 0
        ' and when the move-down and add buttons set the selection.
        If ListBox1.SelectedItem = "整層" Then
            ListBox2.DisplayMember = ""
            ListBox2.DataSource = Nothing
            ListBox2.Enabled = False
            Button5.Enabled = False
            Button6.Enabled = False
        Else
            ListBox2.Enabled = True
            Button5.Enabled = True
            Button6.Enabled = True
            Dim objDataAdapter As OleDbDataAdapter
            Dim selectCmd As String
            Dim roomNames As New DataSet("Room_List")
            selectCmd = "SELECT * FROM Room_List where 類型=?"
            objDataAdapter = New OleDbDataAdapter(selectCmd, conn)
            ' OLE DB binds ? placeholders by position, not by name, so this single value fills 類型
            ' with the type's displayed text.
            objDataAdapter.SelectCommand.Parameters.AddWithValue("?", ListBox1.Text)
            ' Fill opens the connection itself when it is closed and closes it again afterwards,
            ' so no explicit Open is needed here.
            Call objDataAdapter.Fill(roomNames, "Room_List")
            Me.ListBox2.DataSource = roomNames.Tables("Room_List")
            Me.ListBox2.DisplayMember = "名稱"
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The connection is opened only when it is closed, because opening an already open
        ' connection throws.
        Select Case conn.State
            Case ConnectionState.Closed
                conn.Open()
        End Select
        Dim strInput As String = InputBox("請輸入資料")
        ' Empty input, including Cancel, closes the connection that was just opened and adds
        ' nothing.
        If strInput = "" Then
            conn.Close()
            Exit Sub
        End If

        Dim insertCmd As String = "Insert Into Room_List(類型,名稱)Values(?,?)"
        Dim command As New OleDbCommand(insertCmd, conn)
        ' Parameters are added in placeholder order: the type first, then the entered name.
        command.Parameters.AddWithValue("?", ListBox1.Text)
        command.Parameters.AddWithValue("?", strInput)
        command.ExecuteNonQuery()
        Dim objDataAdapter As OleDbDataAdapter
        Dim selectCmd As String
        Dim roomNames As New DataSet("Room_List")
        selectCmd = "SELECT * FROM Room_List where 類型=?"
        objDataAdapter = New OleDbDataAdapter(selectCmd, conn)
        objDataAdapter.SelectCommand.Parameters.AddWithValue("?", ListBox1.Text)
        ' The names are reloaded so the new one appears. Because the connection is already open,
        ' Fill leaves it open and the Close below ends it.
        Call objDataAdapter.Fill(roomNames, "Room_List")
        Me.ListBox2.DataSource = roomNames.Tables("Room_List")
        Me.ListBox2.DisplayMember = "名稱"
        objDataAdapter.Dispose()
        conn.Close()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Select Case conn.State
            Case ConnectionState.Closed
                conn.Open()
        End Select
        ' Every row with this type and the displayed name is deleted, so duplicate names under one
        ' type are removed together. ListBox2.Text is the selected row's 名稱.
        Dim delcmd As String = "Delete * from Room_List where 類型=? AND 名稱=?"
        Dim deletecmd As New OleDbCommand(delcmd, conn)
        deletecmd.Parameters.AddWithValue("?", ListBox1.Text)
        deletecmd.Parameters.AddWithValue("?", ListBox2.Text)
        deletecmd.ExecuteNonQuery()
        Dim objDataAdapter As OleDbDataAdapter
        Dim selectCmd As String
        Dim roomNames As New DataSet("Room_List")
        selectCmd = "SELECT * FROM Room_List where 類型=?"
        objDataAdapter = New OleDbDataAdapter(selectCmd, conn)
        objDataAdapter.SelectCommand.Parameters.AddWithValue("?", ListBox1.Text)
        Call objDataAdapter.Fill(roomNames, "Room_List")
        Me.ListBox2.DataSource = roomNames.Tables("Room_List")
        Me.ListBox2.DisplayMember = "名稱"
        objDataAdapter.Dispose()
        conn.Close()
    End Sub

End Class
