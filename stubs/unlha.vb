' Stands for the Windows LHA extraction DLL (unlha) that cannot be had: hands the work to
' Debian's lhasa command (package lhasa).
Module unlha

    ' Extracts every member of the archive flat into pDestDir, overwriting, and waits for it.
    ' Any failure throws with a message the caller can show.
    Public Sub LhaExtractArchive(pArchivePath As String, pDestDir As String)
        If Not IO.File.Exists(pArchivePath) Then Throw New Exception(pArchivePath & vbCr & "圧縮ファイルが存在しません。")

        ' MONO_IOMAP maps the caller's backslashes for the program's own file calls only, not for a command.
        Dim psi As New ProcessStartInfo("lhasa", "-xfiw=""" & pDestDir.Replace("\"c, IO.Path.DirectorySeparatorChar) & """ """ &
                                        pArchivePath.Replace("\"c, IO.Path.DirectorySeparatorChar) & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Dim wOutput, wErrors As String
        Dim wExitCode As Integer
        Try
            Using p As Process = Process.Start(psi)
                wOutput = p.StandardOutput.ReadToEnd()
                wErrors = p.StandardError.ReadToEnd()
                p.WaitForExit()
                wExitCode = p.ExitCode
            End Using
        Catch ex As ComponentModel.Win32Exception
            Throw New Exception("解凍コマンド lhasa を起動できません（lhasa をインストールしてください）。" & vbCr & ex.Message)
        End Try

        ' lhasa exits 0 on a file that is not an LHA archive, extracting nothing: no "Melted" line.
        If wExitCode <> 0 OrElse Not wOutput.Contains("Melted") Then
            Throw New Exception(pArchivePath & vbCr & "ファイルの解凍に失敗しました。" & vbCr & wErrors.Trim())
        End If
    End Sub

End Module
