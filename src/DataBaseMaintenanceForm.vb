' Shows how many database files there are and their total size, and can wipe them all and rebuild
' the tables. Load calls SetSize to fill the size label. The reset button asks for confirmation,
' disables both buttons, checks that every file can be opened exclusively, deletes them, calls
' CheckCreateTable and closes with OK. The close button returns Cancel instead, and every handler
' sends exceptions to Exception_Shori.
Imports ValtaLio.Const_GalteNor

Friend Class DataBaseMaintenanceForm
    '''<summary>
    ''' キャンセル
    '''</summary>
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Try
            ' Cancel tells the caller that nothing was reset, as opposed to the OK set after a
            ' completed reset.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' データベースの合計サイズを取得
    ''' </summary>
    Private Sub SetSize()
        Try
            Dim i As Integer = 0
            Dim al As Long = 0

            Dim strFname As String
            Dim files() As String
            ' Only files directly inside DataBasePath whose extension is DATABASE_EXTENSION are
            ' counted; i holds the file count and al the total size in bytes.
            files = System.IO.Directory.GetFiles(DataBasePath, "*." & DATABASE_EXTENSION)
            For Each strFname In files
                Dim fi As System.IO.FileInfo
                fi = New System.IO.FileInfo(strFname)
                Dim strList(1) As String
                strList(0) = System.IO.Path.GetFileName(strFname)
                strList(1) = FormatNumber(fi.Length / 1024, 0) & " KB"
                i += 1
                ' al is a Long, so the total byte count does not overflow the way an Integer would
                ' once files pass 2 GB together.
                al = al + fi.Length
            Next strFname

            ' Bytes are divided twice by 1024 and shown with two decimals; for example, files of
            ' 1,048,576 and 524,288 bytes give i = 2 and al = 1,572,864, shown as 1.50 MB. With no
            ' files the label shows a count of 0 and 0.00 MB.
            lblMsg.Text = "データベース（" & i & "）合計サイズ：" & FormatNumber(al / 1024 / 1024, 2) & " MB"
        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>ボタンの制御</summary>
    ''' 処理中はFalse
    Private Sub ButtonStatus(ByVal pEnable As Boolean)
        Try
            ' Called with False while a reset runs so neither button can be pressed mid-operation,
            ' and with True from the reset handler's Finally block.
            Me.cmdDbRestruct.Enabled = pEnable
            Me.cmdClose.Enabled = pEnable

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    '''<summary>
    ''' 画面初期表示時イベント
    '''</summary>
    Private Sub frmDataBaseMaintenance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = My.Resources.SoftIcon

            ' The size label is filled once at load; a reset closes the form, so it is never
            ' recalculated afterwards.
            SetSize()

        Catch ex As Exception
            Call Exception_Shori(ex)
        End Try
    End Sub

    ''' <summary>
    ''' データベースの初期化
    ''' </summary>
    Private Sub cmdDbRestruct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDbRestruct.Click
        Try
            ' Only a Yes answer goes ahead; on No the Try block ends and the Finally block still
            ' re-enables the buttons.
            If MsgBoxTop("全てのデータが削除されますが、よろしいですか？", APP_TITLE,
                         MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then

                Call ButtonStatus(False)

                Dim strFname As String
                Dim files() As String
                ' The file list is read once and reused by both loops, so the lock check and the
                ' deletion cover exactly the same files.
                files = System.IO.Directory.GetFiles(DataBasePath, "*." & DATABASE_EXTENSION)
                ' A file still held open elsewhere throws here, before any file has been deleted.
                For Each strFname In files
                    Using fs As New System.IO.FileStream(strFname, System.IO.FileMode.Open, System.IO.FileAccess.ReadWrite, System.IO.FileShare.None)
                    End Using
                Next strFname
                ' Deletion starts only after every file has passed the exclusive-open check. If a
                ' delete still throws partway through, the files already deleted stay gone and
                ' CheckCreateTable is not reached.
                For Each strFname In files
                    System.IO.File.Delete(strFname)
                Next strFname
                ' Runs after the old files are gone, so the tables are created from scratch.
                Call CheckCreateTable()

                Call MsgBoxTop("初期化が完了しました", APP_TITLE, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                ' OK tells the caller that the data was wiped and recreated.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK

                Me.Close()

            End If
        Catch ex As Exception
            Call Exception_Shori(ex)
        Finally
            ' Runs in every case, including after Close, after an exception and when the user
            ' answered No, so the buttons never stay disabled.
            Call ButtonStatus(True)
        End Try
    End Sub

End Class
