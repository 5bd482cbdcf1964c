''' <summary>
''' Startup form that opens the main, quotation-reader and settings dialogs, restores connection
''' settings carried across an update, checks that the Access database opens, and compares the local
''' version with a version file on a network share. When the shared version is newer, the current
''' settings are written to temp.txt before the update script runs. On the next start with
''' FirstStart still 0, Startup_Load reads temp.txt back into My.Settings and deletes it.
''' </summary>
Public Class Startup

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Main.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Quotaion_Reader.ShowDialog()
    End Sub

    Private Sub Startup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centres the form on the primary screen, raised 20 pixels above true centre.
        Me.Location = New Point(Math.Round((Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2, 0), Math.Round((Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2 - 20, 0))
        Label1.Text = "系統版本：" & Application.ProductVersion

        Dim i As Integer
        If My.Settings.FirstStart = 0 Then
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\temp.txt") Then
                Dim lines As String() = System.IO.File.ReadAllLines(Application.StartupPath & "\temp.txt")
                My.Settings.NASIP = lines(0)
                My.Settings.NASACC = lines(1)
                My.Settings.NASPWD = lines(2)
                My.Settings.PSQLServer = lines(4)
                My.Settings.DataBasePath = lines(3)
                My.Settings.PicSQLPath = lines(5)
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\temp.txt")
            End If
            ' Set even when temp.txt is absent, so the restore is attempted only once.
            My.Settings.FirstStart = 1
        Else
            'Do Nothing
        End If

        Dim cs As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data source=" & My.Settings.DataBasePath '建立好連線路徑
        Dim mConnection As New System.Data.OleDb.OleDbConnection(cs)

        Try
            mConnection.Open()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' A failed Open leaves the connection Closed, so both data buttons are disabled.
        If mConnection.State <> ConnectionState.Closed Then
            'Do Nothing
        Else
            MsgBox("資料庫連結異常，請聯繫相關人員", MsgBoxStyle.Exclamation)
            Button1.Enabled = False
            Button2.Enabled = False
        End If
        mConnection.Close()

        If My.Computer.FileSystem.FileExists("\\fileserver.example\共用資料夾\公用資料\軟體\室內裝修估價系統\Version.txt") Then
            Dim v() As String = System.IO.File.ReadAllLines("\\fileserver.example\共用資料夾\公用資料\軟體\室內裝修估價系統\Version.txt")
            Dim NewVersion() As String = v(0).Split(".")
            Dim Localversion() As String = Split(Application.ProductVersion, ".")
            ' Compares version parts left to right, and the first unequal part decides. For
            ' example, shared 1.3.0 against local 1.2.9 triggers the update at the second part.
            ' Shared 1.2.0 against local 1.3.0 stops there with no update.
            For i = 0 To v(0).Split(".").Count - 1
                If Val(NewVersion(i)) > Val(Localversion(i)) Then
                    Try
                        Dim sw As New System.IO.StreamWriter(Application.StartupPath & "\temp.txt", False)
                        sw.WriteLine(My.Settings.NASIP)
                        sw.WriteLine(My.Settings.NASACC)
                        sw.WriteLine(My.Settings.NASPWD)
                        sw.WriteLine(My.Settings.DataBasePath)
                        sw.WriteLine(My.Settings.PSQLServer)
                        sw.WriteLine(My.Settings.PicSQLPath)
                        sw.Close()
                        Process.Start("\\fileserver.example\共用資料夾\公用資料\軟體\室內裝修估價系統\Update.bat")
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                    Exit For
                ElseIf Val(NewVersion(i)) < Val(Localversion(i)) Then
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Setting.ShowDialog()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)
        MsgBox(Application.ProductVersion)
    End Sub
End Class
