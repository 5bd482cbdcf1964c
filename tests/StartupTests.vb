''' <summary>
''' Checks Startup: on a first start it imports temp.txt into My.Settings before connecting, a
''' failed connection disables the quotation buttons, and a newer Version.txt on the share writes
''' temp.txt and runs Update.bat.
''' </summary>
Public Class StartupTests

    <Test>
    Public Sub FirstStartImportsTempTxtBeforeConnecting()
        Dim database As String = NewDatabase()
        My.Settings.DataBasePath = "/nowhere/quotation.db"
        My.Settings.FirstStart = 0
        ' The fourth line names the real database, so connecting without a message proves the
        ' import ran before the connection despite the bad DataBasePath.
        File.WriteAllLines(Beside("temp.txt"), {"nas", "account", "password", database, "psql", "pictures"})
        Using dialogs As New Dialogs, form As New Startup
            form.Show()
            Assert.IsEmpty(dialogs.Messages)
            Assert.IsTrue(form.Button1.Enabled And form.Button2.Enabled)
        End Using
        Assert.AreEqual({"nas", "account", "password", database, "psql", "pictures"},
                        {My.Settings.NASIP, My.Settings.NASACC, My.Settings.NASPWD, My.Settings.DataBasePath, My.Settings.PSQLServer, My.Settings.PicSQLPath})
        ' The import marks the first start done and deletes temp.txt.
        Assert.AreEqual(1, My.Settings.FirstStart)
        Assert.IsFalse(File.Exists(Beside("temp.txt")))
    End Sub

    <Test>
    Public Sub FailedConnectionDisablesTheQuotationButtons()
        My.Settings.DataBasePath = "/nowhere/quotation.db"
        ' FirstStart 1 skips the import, so the missing file fails to open.
        My.Settings.FirstStart = 1
        Using dialogs As New Dialogs, form As New Startup
            form.Show()
            Assert.Contains("資料庫連結異常，請聯繫相關人員", dialogs.Messages)
            Assert.IsFalse(form.Button1.Enabled Or form.Button2.Enabled)
            Assert.IsTrue(form.Button3.Enabled)
        End Using
    End Sub

    <Test>
    Public Sub NewerVersionOnTheShareStartsUpdateBat()
        Dim share As String = "/fileserver.example/共用資料夾/公用資料/軟體/室內裝修估價系統"
        Dim started As String = Path.Combine(share, "started")
        NewDatabase()
        My.Settings.FirstStart = 1
        My.Settings.NASIP = "nas"
        Directory.CreateDirectory(share)
        ' Update.bat here is a shell script that only touches a marker file, so the test can see
        ' that it was started.
        File.WriteAllText(Path.Combine(share, "Update.bat"), "#!/bin/sh" & vbLf & "touch '" & started & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(share, "Update.bat")).WaitForExit()
        Try
            For Each version In {"0.0.1", "9999.0"}
                File.WriteAllText(Path.Combine(share, "Version.txt"), version)
                Using form As New Startup
                    form.Show()
                End Using
                ' Version 0.0.1 is older and writes no temp.txt; 9999.0 is newer and writes it.
                Assert.AreEqual(version = "9999.0", File.Exists(Beside("temp.txt")), version)
            Next
            Dim lines As String() = File.ReadAllLines(Beside("temp.txt"))
            Assert.AreEqual(6, lines.Length)
            Assert.AreEqual({"nas", My.Settings.DataBasePath}, {lines(0), lines(3)})
            ' Leaves time for the started script to run.
            Threading.Thread.Sleep(2000)
            Assert.IsTrue(File.Exists(started))
        Finally
            Directory.Delete("/fileserver.example", True)
            File.Delete(Beside("temp.txt"))
        End Try
    End Sub
End Class
