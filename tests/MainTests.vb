''' <summary>
''' Checks that Main saves a quotation from its grid, reads it back by number and saves an edit over
''' it, and that it refuses to save while a required box is empty. The SetUp writes both choice
''' files before each test, and each test gets its own database.
''' </summary>
Public Class MainTests

    <SetUp>
    Public Sub Choices()
        File.WriteAllLines(Beside("Revonation_List.txt"), {"拆除工程", "木作工程"})
        File.WriteAllLines(Beside("Room_Sort.txt"), {"臥室", "整層"})
    End Sub

    <Test>
    Public Sub SavesAQuotationAndReadsItBack()
        Dim database As String = NewDatabase()
        Query(database, "Insert Into Room_List Values(?,?)", "臥室", "主臥室")
        Using dialogs As New Dialogs, form As New Main
            form.Show()
            ' 主臥室 comes first because Room_Sort.txt lists 臥室 before 整層.
            Assert.AreEqual({"主臥室", "整層"}, form.Column1.Items.Cast(Of Object).ToArray())
            Assert.AreEqual({"拆除工程", "木作工程"}, form.Column2.Items.Cast(Of Object).ToArray())
            form.TextBox1.Text = "115"
            form.TextBox2.Text = "王先生"
            form.TextBox3.Text = "Q001"
            form.DataGridView1.Rows.Add("整層", "拆除工程", "拆除", "式")
            form.DataGridView1.Rows.Add("主臥室", "木作工程", "衣櫃", "尺")
            ' Writing 數量 and 單價 fires CellValueChanged, so 總價 becomes 1 × 12000 = 12000 and 8 ×
            ' 6500 = 52000.
            For Each row In {({0, "1", "12000"}), ({1, "8", "6500"})}
                form.DataGridView1(4, row(0)).Value = row(1)
                form.DataGridView1(5, row(0)).Value = row(2)
            Next
            form.Button2.PerformClick()
            Assert.AreEqual({"儲存完成"}, dialogs.Messages)
        End Using
        Assert.AreEqual({12000.0, 52000.0}, Query(database, "SELECT 總價 FROM Quotation_Data").Rows.Cast(Of DataRow).Select(Function(row) row(0)).ToArray())

        Using dialogs As New Dialogs, form As New Main
            form.Show()
            form.TextBox3.Text = "Q001"
            form.Button1.PerformClick()
            Assert.AreEqual({"115", "王先生"}, {form.TextBox1.Text, form.TextBox2.Text})
            ' Two data rows plus the grid's empty new row.
            Assert.AreEqual(3, form.DataGridView1.Rows.Count)
            Assert.AreEqual("衣櫃", form.DataGridView1(2, 1).Value)
            ' A quantity of 10 makes 10 × 6500 = 65000; the save replaces the two rows instead of
            ' adding two more.
            form.DataGridView1(4, 1).Value = "10"
            form.Button2.PerformClick()
        End Using
        Dim saved As DataTable = Query(database, "SELECT 年度, 客戶名稱, 空間, 總價 FROM Quotation_Data where 報價單編號=?", "Q001")
        Assert.AreEqual({"115", "王先生", "主臥室", 65000.0}, saved.Rows(1).ItemArray)
        Assert.AreEqual(2, saved.Rows.Count)
    End Sub

    <Test>
    Public Sub RefusesToSaveWithAnEmptyField()
        Dim database As String = NewDatabase()
        Using dialogs As New Dialogs, form As New Main
            form.Show()
            form.TextBox1.Text = "115"
            form.TextBox3.Text = "Q001"
            ' TextBox2 stays empty, so the save stops at the warning and nothing is written.
            form.DataGridView1.Rows.Add("整層", "拆除工程", "拆除", "式", "1", "100")
            form.Button2.PerformClick()
            Assert.AreEqual({"請輸入年度、客戶名稱及報價單號"}, dialogs.Messages)
        End Using
        Assert.AreEqual(0, Query(database, "SELECT * FROM Quotation_Data").Rows.Count)
    End Sub
End Class
