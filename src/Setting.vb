Imports System.ComponentModel
Public Class Setting

    Private Sub Setting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The six boxes hold, in order, NASIP, NASACC, NASPWD, DataBasePath, PSQLServer and
        ' PicSQLPath; Button1 writes them back the same way.
        TextBox1.Text = My.Settings.NASIP
        TextBox2.Text = My.Settings.NASACC
        TextBox3.Text = My.Settings.NASPWD
        TextBox4.Text = My.Settings.DataBasePath
        TextBox5.Text = My.Settings.PSQLServer
        TextBox6.Text = My.Settings.PicSQLPath
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        My.Settings.NASIP = TextBox1.Text
        My.Settings.NASACC = TextBox2.Text
        My.Settings.NASPWD = TextBox3.Text
        My.Settings.DataBasePath = TextBox4.Text
        My.Settings.PSQLServer = TextBox5.Text
        My.Settings.PicSQLPath = TextBox6.Text
        ' Save keeps the values for later runs; a Main already open keeps the database it was
        ' built with.
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub Setting_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        Me.Dispose()
    End Sub
End Class
