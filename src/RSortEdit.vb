' Lets the user reorder, add and remove the lines of Revonation_List.txt in a list box. Changes
' stay in memory until the form closes. Load fills the list from the file beside the executable,
' the four buttons move the selected line up or down, append a line or delete one, and Closing
' rewrites the file in the list's final order.
Imports System.ComponentModel
Imports System.IO
Public Class RSortEdit

    Private Sub RSortEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The file must exist; index 0 is selected below when it holds at least one line.
        Dim lines() As String = System.IO.File.ReadAllLines(Application.StartupPath & "\Revonation_List.txt")
        ListBox1.Items.Clear()
        Me.ListBox1.Items.AddRange(lines)
        ' The form opens 50 pixels left of and 200 pixels above the mouse pointer, in screen
        ' coordinates.
        Me.Location = New System.Drawing.Point(MousePosition.X - 50, MousePosition.Y - 200)
        If ListBox1.Items.Count > 0 Then
            Me.ListBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim index As Integer = ListBox1.SelectedIndex
        ' An index of -1 (nothing selected) and an index of 0 (already first) both stop here with
        ' a message.
        If index <= 0 Then
            MsgBox("已移到最上面")
            Exit Sub
        Else
            ' The neighbour above is moved to just after the selected line. For example, with the
            ' selection at 3, item 2 is removed, the selected line slides to 2, and the neighbour
            ' goes back in at 3.
            Dim text As String = CType(ListBox1.Items(ListBox1.SelectedIndex - 1), String)
            Me.ListBox1.Items.RemoveAt(index - 1)
            Me.ListBox1.Items.Insert(index, text)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim index As Integer = ListBox1.SelectedIndex
        If index < 0 Or index >= ListBox1.Items.Count - 1 Then
            MsgBox("已移到最下面")
            Exit Sub
        Else
            ' Swap with the item below: reinserting it at index pushes the selected item to index + 1,
            ' where it is selected again. Example: selected at 1, item 2 is removed and inserted at
            ' 1, so the selection ends at 2.
            Dim text As String = CType(ListBox1.Items(ListBox1.SelectedIndex + 1), String)
            Me.ListBox1.Items.RemoveAt(index + 1)
            Me.ListBox1.Items.Insert(index, text)
            Me.ListBox1.SelectedIndex = index + 1
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim strInput As String = InputBox("請輸入新增項目名稱")
        ' InputBox also returns an empty string on Cancel, so cancelling and a blank entry both
        ' add nothing.
        If strInput = "" Then
            Exit Sub
        End If
        ListBox1.Items.Add(strInput)
        Me.ListBox1.SelectedIndex = Me.ListBox1.Items.Count - 1
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Removal matches by value, so when lines are duplicated the first equal entry is removed.
        ListBox1.Items.Remove(ListBox1.SelectedItem)
    End Sub

    Private Sub RSortEdit_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        ' The file is deleted first and then opened in append mode, so it starts empty and ends up
        ' fully overwritten with one list item per line, in list order.
        My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\Revonation_List.txt")
        ' 開啟檔案
        Dim stream As New IO.StreamWriter(Application.StartupPath & "\Revonation_List.txt", True)
        ' 將listbox每一行的項目資料寫入檔案
        For I As Integer = 0 To ListBox1.Items.Count - 1
            stream.WriteLine(ListBox1.Items(I))
        Next
        stream.Close()
        Me.Dispose()
    End Sub
End Class
