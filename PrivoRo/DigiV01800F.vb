''' <summary>
''' A settings form for a backup folder and a save-period value, which can also copy the data folder
''' and the ini file to that backup folder. On load it reads the ini into CLS99999's shared settings
''' and shows them. Save writes only the save period back, to the "Setting" section. Backup copies
''' the data and then stores the typed folder in the "PathName" section. Each handler passes
''' unexpected exceptions to CLS99999.FncRebootErrMsg.
''' </summary>
Public Class DigiV01800F
    Private Sub DigiV01800F_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'エラーメッセージ
        Dim strMSGBuf As String

        Try

            strMSGBuf = ""

            CLS99999.FncFormCtlMuteSet(Me, strMSGBuf)  'フォームコントロールのミュートのため

            '環境変数取得
            CLS99999.FncIniRead(strMSGBuf)

            '値設定
            txtBuckUp.Text = CLS99999.grPathName.StrBuckUp            '取得環境変数から画面に表示する

            cmbFee.Value = CLS99999.grSetting.IntSavePeriod

        Catch exp As Exception

            Call CLS99999.FncRebootErrMsg("DigiV01800F.DigiV01800F_Load", Err.Description, "")

        End Try

    End Sub

    Private Sub cmdRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRef.Click

        Dim Dir As String
        Dim strMSGBuf As String
        Dim StrSystemDefinition() As String

        Try

            ' The current directory is kept here so that it can be restored after the folder
            ' dialog closes.
            Dir = IO.Directory.GetCurrentDirectory
            strMSGBuf = ""

            StrSystemDefinition = Nothing

            '伝言　取得
            CLS99999.SubOtherMuteSet(Me.Name, 1, 1, StrSystemDefinition, strMSGBuf)

            ' SubOtherMuteSet fills the array, and its first entry becomes the dialog's prompt
            ' text.
            FolderBrowserDialog1.Description = StrSystemDefinition(0)

            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Paths longer than 190 characters show message 18003 and leave the text box
                ' unchanged; the Backup button checks the same limit.
                If FolderBrowserDialog1.SelectedPath.Length > 190 Then
                    CLS99999.FncReadErrMsg(18003, strMSGBuf)
                Else
                    txtBuckUp.Text = FolderBrowserDialog1.SelectedPath
                End If
            End If

            ' カレントディレクトリを設定
            Call IO.Directory.SetCurrentDirectory(Dir)


        Catch exp As Exception

            CLS99999.FncRebootErrMsg("DigiV01800F.cmdRef_Click", Err.Description, "")

        End Try

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim strMSGBuf As String

        Try
            strMSGBuf = ""

            '値取得
            CLS99999.grSetting.IntSavePeriod = cmbFee.Value

            '環境変数更新
            Call CLS99999.FncIniUpdate("Setting", strMSGBuf)

        Catch exp As Exception

            Call CLS99999.FncRebootErrMsg("DigiV01800F.cmdSave_Click", Err.Description, "")

        End Try

    End Sub

    Private Sub cmdBuckUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuckUp.Click
        Dim strMSGBuf As String
        Dim dst As String

        Try
            strMSGBuf = ""

            ' The path is checked again because it may have been typed directly into the text box.
            If txtBuckUp.Text.Length > 190 Then
                CLS99999.FncReadErrMsg(18003, strMSGBuf)
                Return
            End If

            ' For example, "D:\Bk" becomes "D:\Bk\" followed by today's date in yyyyMMdd format.
            If chkDateFolder.Checked Then
                dst = txtBuckUp.Text & "\" & DateTime.Now.Date.ToString("yyyyMMdd")     '20190523 ディレクトリ区切り"/"⇒"\"にする
            Else
                dst = txtBuckUp.Text
            End If

            ' The existence check is on the base folder, not on dst. If the base folder is
            ' missing, the user can create it (18001), and no overwrite prompt follows. If both
            ' the base folder and dst exist, 18002 asks before overwriting.
            If Not IO.Directory.Exists(txtBuckUp.Text) Then
                If CLS99999.FncReadErrMsg(18001, strMSGBuf) = MsgBoxResult.Yes Then
                    IO.Directory.CreateDirectory(txtBuckUp.Text)
                Else
                    'MsgBoxResult.No 
                    Exit Try
                End If
            Else
                If IO.Directory.Exists(dst) Then
                    '20201221 BugTracker60 START
                    If (CLS99999.FncReadErrMsg(18002, strMSGBuf) = MsgBoxResult.No) Then
                        Return
                    End If
                    '20201221 BugTracker60 END

                End If
            End If

            'データフォルダを書き出し先にコピー
            My.Computer.FileSystem.CopyDirectory(CLS99999.grPathName.StrDataFolder, _
                                                 dst, _
                                                 Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, _
                                                 Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)

            '環境変数ファイルもコピー
            dst = dst & "\C1DigiUserSoft.ini"
            ' dst now points to a file inside the backup folder, and True lets an earlier ini copy
            ' be overwritten.
            My.Computer.FileSystem.CopyFile(CLS99999.gcIniName, dst, True)
            CLS99999.FncReadErrMsg(18004, strMSGBuf)

            '入力されたバックアップ先を保存
            CLS99999.grPathName.StrBuckUp = txtBuckUp.Text
            ' The folder is saved only after both copies succeed.
            CLS99999.FncIniUpdate("PathName", strMSGBuf)

        Catch exOp As System.OperationCanceledException

        Catch exDir As System.IO.DirectoryNotFoundException
            ' A missing folder during the copy gives message 18005. A cancel in the copy dialogs
            ' throws OperationCanceledException, which is ignored above.
            strMSGBuf = ""
            CLS99999.FncReadErrMsg(18005, strMSGBuf)
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01800F.cmdBuckUp_Click", Err.Description, "")

        End Try

    End Sub

End Class
