Public Class ReaderTests

    Private Function TwoQuotations() As String
        Dim database As String = NewDatabase()
        For Each row In {({"115", "王先生", "Q001", "客廳", "拆除工程", "拆除天花板", "式", 1, 12000, 12000}),
                         ({"115", "王先生", "Q001", "臥室", "木作工程", "衣櫃", "尺", 8, 6500, 52000}),
                         ({"115", "王先生", "Q001", "客廳", "木作工程", "天花板", "坪", 10, 3800, 38000}),
                         ({"114", "李小姐", "Q002", "整層", "油漆工程", "全室油漆", "坪", 30, 900, 27000})}
            ' Ten values by position, in the table's column order, the same order as Main's insert
            ' list.
            Query(database, "Insert Into Quotation_Data Values(?,?,?,?,?,?,?,?,?,?)", row)
        Next
        Return database
    End Function

    <Test>
    Public Sub ListsReadsAndDeletesAQuotation()
        Dim database As String = TwoQuotations()
        Using form As New Quotaion_Reader
            form.Show()
            CollectionAssert.AreEquivalent({"114", "115"}, Texts(form.ComboBox1.Items, form.ComboBox1))
            ' Choosing year 115 narrows the customer and number lists to that quotation's values.
            form.ComboBox1.SelectedIndex = Array.IndexOf(Texts(form.ComboBox1.Items, form.ComboBox1), "115")
            Assert.AreEqual({"王先生"}, Texts(form.ComboBox2.Items, form.ComboBox2))
            Assert.AreEqual({"Q001"}, Texts(form.ComboBox3.Items, form.ComboBox3))

            form.Button1.PerformClick()
            ' Exactly the three Q001 rows, so this grid shows no new row at the bottom.
            Assert.AreEqual(3, form.DataGridView1.Rows.Count)
            Assert.AreEqual("衣櫃", form.DataGridView1(1, 1).Value)
            Dim totals = form.DataGridView2.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(row) row.Cells(0).Value, Function(row) CDbl(row.Cells(1).Value))
            ' Per 工程分類: 拆除工程 12000, and 木作工程 52000 + 38000 = 90000.
            Assert.AreEqual(New Dictionary(Of Object, Double) From {{"拆除工程", 12000}, {"木作工程", 90000}}, totals)

            form.Button3.PerformClick()
            ' Button3 deletes Q001 and closes the form; only year 114 is left afterwards.
            Assert.IsTrue(form.IsDisposed)
        End Using
        Assert.AreEqual(0, Query(database, "SELECT * FROM Quotation_Data where 報價單編號='Q001'").Rows.Count)
        Using form As New Quotaion_Reader
            form.Show()
            Assert.AreEqual({"114"}, Texts(form.ComboBox1.Items, form.ComboBox1))
            Assert.AreEqual({"李小姐"}, Texts(form.ComboBox2.Items, form.ComboBox2))
        End Using
    End Sub

    <Test>
    Public Sub ExportsBothGridsToExcel()
        TwoQuotations()
        Dim output As New StringWriter, standard As TextWriter = Console.Out
        Using dialogs As New Dialogs, form As New Quotaion_Reader
            form.Show()
            form.Button2.PerformClick()
            ' With nothing loaded yet, export gives only this message.
            Assert.AreEqual({"無資料可匯出"}, dialogs.Messages)

            form.Button1.PerformClick()
            ' Output is captured only around the export and restored in Finally, even when the
            ' export fails.
            Console.SetOut(output)
            Try
                form.Button2.PerformClick()
            Finally
                Console.SetOut(standard)
            End Try
        End Using
        Dim lines As String() = output.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
        Assert.That(lines, Does.Contain("Sheet1!R1C6 = 總價"))
        ' Row 1 holds the headers, so the third Q001 row is row 4: 木作工程 in column 1 and 38000 in
        ' column 6.
        Assert.That(lines, Does.Contain("Sheet1!R4C1 = 木作工程"))
        Assert.That(lines, Does.Contain("Sheet1!R4C6 = 38000"))
        ' Sheet2 lists the category totals under a header, with 木作工程 second, at row 3.
        Assert.That(lines, Does.Contain("Sheet2!R3C2 = 90000"))
        Assert.That(lines, Does.Contain("Sheet1!E:F NumberFormat = #,##0"))
        Assert.That(lines, Does.Contain("Sheet1 -> 報價明細"))
        Assert.That(lines, Does.Contain("Sheet2 -> 各項工程總額"))
    End Sub

    <Test>
    Public Sub ColumnsKeepTheirWidthsWithoutAppliedDPI()
        TwoQuotations()
        Dim metrics As String = "Control Panel\Desktop\WindowMetrics"
        Try
            ' Removes first the AppliedDPI value and then the whole WindowMetrics key, and expects
            ' a width of 180 in both cases; Finally restores AppliedDPI as 96.
            For Each remove As Action In {Sub() Microsoft.Win32.Registry.CurrentUser.OpenSubKey(metrics, True).DeleteValue("AppliedDPI"),
                                          Sub() Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(metrics)}
                remove()
                Using form As New Quotaion_Reader
                    form.Show()
                    form.Button1.PerformClick()
                    Assert.AreEqual(180, form.DataGridView1.Columns(0).Width)
                End Using
            Next
        Finally
            Microsoft.Win32.Registry.CurrentUser.CreateSubKey(metrics).SetValue("AppliedDPI", 96)
        End Try
    End Sub
End Class
