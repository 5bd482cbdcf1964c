''' <summary>
''' Drives RSortEdit, which edits Revonation_List.txt, and Room, which edits Room_Sort.txt and
''' Room_List, by clicking their buttons, then checks their lists, the files and the database.
''' Dialogs answers their input boxes and collects their messages, and each file is written beside
''' the program before the form opens.
''' </summary>
Public Class ListEditorTests

    <Test>
    Public Sub RSortEditKeepsItsOrderInItsFile()
        File.WriteAllLines(Beside("Revonation_List.txt"), {"A", "B", "C"})
        Using dialogs As New Dialogs("D"), form As New RSortEdit
            form.Show()
            form.Button2.PerformClick()
            form.Button2.PerformClick()
            ' From A, B, C two Button2 clicks move A down: B, A, C and then B, C, A.
            Assert.AreEqual({"B", "C", "A"}, form.ListBox1.Items.Cast(Of String).ToArray())
            form.Button1.PerformClick()
            form.Button3.PerformClick()
            ' Button1 moves A up one place and Button3 appends the answer D.
            Assert.AreEqual({"B", "A", "C", "D"}, form.ListBox1.Items.Cast(Of String).ToArray())
            form.ListBox1.SelectedIndex = 2
            ' Button4 removes C, the item at index 2, so the file read after closing holds B, A,
            ' D.
            form.Button4.PerformClick()
            form.Close()
        End Using
        Assert.AreEqual({"B", "A", "D"}, File.ReadAllLines(Beside("Revonation_List.txt")))
    End Sub

    <Test>
    Public Sub RoomEditsTheNamesOfACategoryInRoomList()
        Dim database As String = NewDatabase()
        ' Room_List takes 類型 then 名稱, so this is the name 次臥室 in category 臥室.
        Query(database, "Insert Into Room_List Values(?,?)", "臥室", "次臥室")
        File.WriteAllLines(Beside("Room_Sort.txt"), {"整層", "臥室"})
        Using dialogs As New Dialogs("主臥室"), form As New Room
            form.Show()
            Assert.IsFalse(form.ListBox2.Enabled Or form.Button5.Enabled Or form.Button6.Enabled)
            ' Index 1 is 臥室, since 整層 comes first in the file.
            form.ListBox1.SelectedIndex = 1
            Assert.IsTrue(form.ListBox2.Enabled And form.Button5.Enabled And form.Button6.Enabled)
            Assert.AreEqual({"次臥室"}, Texts(form.ListBox2.Items, form.ListBox2))

            form.Button6.PerformClick()
            Assert.AreEqual(2, Query(database, "SELECT * FROM Room_List where 類型=?", "臥室").Rows.Count)
            form.ListBox2.SelectedIndex = Array.IndexOf(Texts(form.ListBox2.Items, form.ListBox2), "次臥室")
            form.Button5.PerformClick()
            ' Button6 added the answer 主臥室 and Button5 removed 次臥室, leaving one row.
            Assert.AreEqual("主臥室", Query(database, "SELECT 名稱 FROM Room_List").Rows.Cast(Of DataRow).Single()(0))

            form.ListBox1.SelectedIndex = 0
            form.Button2.PerformClick()
            form.Button2.PerformClick()
            ' 整層 moves down once to the bottom; the second click has nowhere to go and gives the
            ' message instead.
            Assert.AreEqual({"已移到最下面"}, dialogs.Messages)
            form.Close()
        End Using
        Assert.AreEqual({"臥室", "整層"}, File.ReadAllLines(Beside("Room_Sort.txt")))
    End Sub

    <Test>
    Public Sub RSortEditOpensAnEmptyFileAndKeepsItemsWhenNothingIsSelected()
        File.WriteAllText(Beside("Revonation_List.txt"), "")
        Using dialogs As New Dialogs, form As New RSortEdit
            form.Show()
            form.ListBox1.Items.AddRange({"A", "B"})
            form.ListBox1.SelectedIndex = 1
            form.Button4.PerformClick()
            form.Button2.PerformClick()
            Assert.AreEqual({"A"}, form.ListBox1.Items.Cast(Of String).ToArray())
            Assert.AreEqual({"已移到最下面"}, dialogs.Messages)
        End Using
    End Sub

    <Test>
    Public Sub RoomOpensAnEmptyFileAndAddsNothingForAnEmptyAnswer()
        Dim database As String = NewDatabase()
        File.WriteAllText(Beside("Room_Sort.txt"), "")
        ' Answers are taken one per input box in this order, and each empty one is expected to add
        ' nothing.
        Using dialogs As New Dialogs("", "臥室", "", "客廳"), form As New Room
            form.Show()
            form.Button3.PerformClick()
            form.Button3.PerformClick()
            form.Button6.PerformClick()
            Assert.AreEqual(0, Query(database, "SELECT * FROM Room_List").Rows.Count)
            form.Button3.PerformClick()
            form.Button4.PerformClick()
            form.Button2.PerformClick()
            Assert.AreEqual({"臥室"}, form.ListBox1.Items.Cast(Of String).ToArray())
            Assert.AreEqual({"已移到最下面"}, dialogs.Messages)
        End Using
    End Sub
End Class
