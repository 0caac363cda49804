Imports System.IO
''' <summary>
''' Replaces the Windows hosts file with one downloaded from a fixed web address, staging it under
''' c:\WinSB first. Button1 runs the whole sequence: it downloads the file, deletes the current
''' hosts file, moves the staged copy into place, then removes the staging folder and exits.
''' </summary>
Public Class Siteblocker

    Dim WshShell, fso

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MsgBox("Minimize all open windows, before continuing and ensure you have an active Internet Connection", MsgBoxStyle.Exclamation)
    Me.WindowState = Windows.Forms.FormWindowState.Minimized
        Try
            ' The percent signs are literal folder-name characters; no environment variable is
            ' expanded here.
            If Not IO.Directory.Exists("c:\WinSB\%Sites%") Then
                My.Computer.FileSystem.CreateDirectory("c:\WinSB\%Sites%")
            End If
            ' The timeout is 100000 milliseconds, and True lets the download overwrite a staged
            ' file left from an earlier run.
            My.Computer.Network.DownloadFile(
      "http://downloads.example/uploads/hosts",
      "c:\WinSB\%Sites%\hosts", "", "", False, 100000, True)
            ' File.Move throws if the destination exists, so the old file goes first; if the move
            ' then fails, no hosts file remains.
            My.Computer.FileSystem.DeleteFile("C:\Windows\System32\drivers\etc\hosts")
            File.Move("c:\WinSB\%Sites%\hosts", "C:\Windows\System32\drivers\etc\hosts")
        Catch ex As Exception
            MsgBox("Siteblocker could not block sites: " & ex.Message, MsgBoxStyle.Critical)
            ' On any failure the staging folder stays on disk.
            Exit Sub
        End Try
        MsgBox("Siteblocker Complete, Please Confirm Deltion of WinSB Folder.")
        ' With UICancelOption.DoNothing, cancelling this dialog does not throw.
        My.Computer.FileSystem.DeleteDirectory(
  "c:\WinSB", FileIO.UIOption.AllDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.DoNothing)
        MsgBox("Sites Blocked, Siteblocker will now close.")
        Application.Exit()
    End Sub

    Private Sub Siteblocker_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

End Class
