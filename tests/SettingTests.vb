''' <summary>
''' Checks that Setting shows the stored settings and that saving writes the edited boxes back,
''' keeps an untouched one and disposes the form.
''' </summary>
Public Class SettingTests

    <Test>
    Public Sub SavingStoresTheBoxesInMySettings()
        My.Settings.DataBasePath = "/old/quotation.db"
        My.Settings.PicSQLPath = "/old/pictures"
        Using form As New Setting
            form.Show()
            Assert.AreEqual({"/old/quotation.db", "/old/pictures"}, {form.TextBox4.Text, form.TextBox6.Text})
            form.TextBox4.Text = "/new/quotation.db"
            form.TextBox1.Text = "nas"
            form.Button1.PerformClick()
            Assert.IsTrue(form.IsDisposed)
        End Using
        Assert.AreEqual({"/new/quotation.db", "nas", "/old/pictures"}, {My.Settings.DataBasePath, My.Settings.NASIP, My.Settings.PicSQLPath})
    End Sub
End Class
