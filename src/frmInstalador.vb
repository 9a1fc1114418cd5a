Imports System.IO
Imports System.Net

Public Class frmInstalador

    Private Sub timIniciar_Tick(sender As Object, e As EventArgs) Handles timIniciar.Tick
        ' Disabling the timer first makes this tick run the download only once.
        timIniciar.Enabled = False
        Call INICIAR_Download()

    End Sub

    Private Sub INICIAR_Download()
        Cursor.Current = Cursors.WaitCursor
        Dim lInstalador As String = Path.GetFileNameWithoutExtension(Application.ExecutablePath)
        If Not lInstalador.Contains("_") Then
            MsgBox("Não consegui obter a instalação")
            End
        End If

        ' The version is the text between the first and second underscore, so "Setup_2.1" gives
        ' "2.1" and "Setup_2_1" gives "2".
        Dim lVersao As String = lInstalador.Split("_"c)(1)
        Dim lAddress As String = "http://www.updates-host.example/upd/" + lVersao + "/Install_" + lVersao + ".exe"
        Dim lFileSaveWithPath As String = "c:\windows\temp\install_" + lVersao + ".exe"

        ' Removing an old copy first means the existence check below only passes for a fresh
        ' download.
        If File.Exists(lFileSaveWithPath) Then File.Delete(lFileSaveWithPath)

        Dim client As New WebClient()
        ' A WebException is swallowed here, and the file checks below then report the failure.
        Try
            client.DownloadFile(lAddress, lFileSaveWithPath)
        Catch ex As WebException
        End Try
        Cursor.Current = Cursors.Default

        If Not File.Exists(lFileSaveWithPath) Then
            MsgBox("Não consegui obter a instalação")
            End
        End If

        Dim ofile As System.IO.FileInfo
        ofile = New System.IO.FileInfo(lFileSaveWithPath)
        ' Any file under 10000 bytes counts as a failed download.
        If ofile.Length < 10000 Then
            MsgBox("Não consegui obter a instalação")
            End
        End If
        ' The downloaded installer is started, then this program ends.
        Process.Start(lFileSaveWithPath)
        End
    End Sub
End Class
