' Form code that lets the user pick a backup folder and a save-period value, back up the data
' folder, and import card data files. On load, the controls are filled from values that CLS99999
' reads from the INI file. Saving writes the period back, and a finished backup writes the chosen
' base folder back. The backup copies the data folder and the INI file into that folder or into a
' dated subfolder of it. The import passes each selected file to DigiV99999, collects the saved
' file paths in CLS99999.dtsFileList, shows DigiV00108F and then deletes the source files.
Imports System.IO
Imports System.Text

Public Class DigiV01810F

    Private Sub DigiV01810F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strErrMsg As String = ""

        Try
            '----- コントロールミュート設定 -----
            Call CLS99999.FncFormCtlMuteSet(Me, strErrMsg)

            '----- ＩＮＩファイル読込み -----
            Call CLS99999.FncIniRead(strErrMsg)
            'バックアップ先路径を設定
            txtBuckUp.Text = CLS99999.grPathName.StrBuckUp
            ' The integer setting is widened to Decimal because the control's Value is Decimal;
            ' cmdSave_Click reverses this conversion.
            cmbFee.Value = CDec(CLS99999.grSetting.IntSavePeriod)

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01800F.DigiV01810F_Load", Err.Description, "")
        End Try
    End Sub

    ''' <summary>
    ''' 「参照」ボタンがクリックされた時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRef.Click
        Try
            Dim strCurrentFolder As String = Directory.GetCurrentDirectory()
            Dim strErrMsg As String = ""
            Dim strDescription() As String = Nothing
            ' SubOtherMuteSet fills strDescription, and only its first element is used as the
            ' dialog caption.
            Call CLS99999.SubOtherMuteSet(Me.Name, 1, 1, strDescription, strErrMsg)
            FolderBrowserDialog1.Description = strDescription(0)
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Selected paths longer than 190 characters are rejected with a message, and the
                ' text box keeps its old value.
                If FolderBrowserDialog1.SelectedPath.Length > 190 Then
                    Call CLS99999.FncReadErrMsg(18003, strErrMsg)
                Else
                    txtBuckUp.Text = FolderBrowserDialog1.SelectedPath
                End If
            End If
            ' Restores the working directory captured before the dialog, so relative paths used
            ' later resolve as they did before.
            Directory.SetCurrentDirectory(strCurrentFolder)
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01800F.cmdRef_Click", Err.Description, "")
        End Try
    End Sub

    ''' <summary>
    ''' 「決定」ボタンがクリックされた時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim strErrMsg As String = ""
        Try
            ' Convert.ToInt32 on a Decimal rounds halves to even, so 2.5 would give 2. Only the
            ' "Setting" section is written.
            CLS99999.grSetting.IntSavePeriod = Convert.ToInt32(cmbFee.Value)
            Call CLS99999.FncIniUpdate("Setting", strErrMsg)
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01800F.cmdSave_Click", Err.Description, "")
        End Try
    End Sub

    ''' <summary>
    ''' 「実行」ボタンがクリックされた時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdBuckUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuckUp.Click
        Try
            Dim strErrMsg As String = ""
            ' The same 190-character limit as the browse button is applied before any folder is
            ' checked or created.
            If txtBuckUp.Text.Length > 190 Then
                Call CLS99999.FncReadErrMsg(18003, strErrMsg)
                Exit Sub
            End If


            Dim strCopyPath As String
            If chkDateFolder.Checked Then
                ' The date gives eight digits, so a base of "D:\Backup" becomes "D:\Backup\"
                ' followed by those digits.
                Dim strDate As String = Date.Now.Date.ToString("yyyyMMdd")
                strCopyPath = txtBuckUp.Text & "\" & strDate
            Else
                strCopyPath = txtBuckUp.Text
            End If


            ' The check is on the base folder, not on strCopyPath. With the date option on, the
            ' dated subfolder is left for CopyDirectory to create. Only a return of Yes creates the
            ' base folder; any other answer skips the copy.
            If Not Directory.Exists(txtBuckUp.Text) Then
                '报错：文件夹不存在，建立新的文件夹?
                If CLS99999.FncReadErrMsg(18001, strErrMsg) = MsgBoxResult.Yes Then
                    '新建文件夹
                    Directory.CreateDirectory(txtBuckUp.Text)
                Else
                    Exit Try
                End If
            ElseIf Directory.Exists(strCopyPath) Then
                '文件夹存在,问是不是覆盖
                If CLS99999.FncReadErrMsg(18002, strErrMsg) = MsgBoxResult.No Then Exit Sub
            End If
            'backup
            '2008.03.31 バックアップ用フォルダーの作成は、プログラムで行わず、Microsoft製フレームワークに委譲
            My.Computer.FileSystem.CopyDirectory(CLS99999.grPathName.StrDataFolder, strCopyPath, FileIO.UIOption.AllDialogs, FileIO.UICancelOption.ThrowException)

            '2009.01.04 INIファイルも一緒にコピーする
            strCopyPath = strCopyPath & "\" & "C1DigiUserSoft.ini"
            ' The INI file is copied into the backup folder with overwrite on, so running the
            ' backup again into the same folder replaces it.
            My.Computer.FileSystem.CopyFile(CLS99999.gcIniName, strCopyPath, True)

            Call CLS99999.FncReadErrMsg(18004, strErrMsg)
            ' The base folder, not the dated path, is stored and written to the "PathName"
            ' section. This happens only after the copy succeeds.
            CLS99999.grPathName.StrBuckUp = txtBuckUp.Text
            Call CLS99999.FncIniUpdate("PathName", strErrMsg)
        Catch ex As OperationCanceledException
        Catch ex As DirectoryNotFoundException
            ' A DirectoryNotFoundException from the folder or copy calls ends here with a message.
            ' A cancel raised by the copy dialogs through UICancelOption.ThrowException is caught
            ' just above and ends silently.
            Dim strErrMsg As String = ""
            Call CLS99999.FncReadErrMsg(18005, strErrMsg)
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01800F.cmdBuckUp_Click", Err.Description, "")
        End Try

    End Sub

    ''' <summary>
    ''' 「データ取込」ボタンがクリックされた時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdDataRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDataRead.Click
        Try
            Dim strErrMsg As String = ""
            Dim intRtn As Integer
            Dim strFile As String
            Dim sbFileName As New StringBuilder(260)
            Dim sbSaveFileName As New StringBuilder(260)
            Dim strCurrentFolder As String = Directory.GetCurrentDirectory()
            Dim lngFileCnt As Long = 0
            Dim strDescription() As String = Nothing
            Call CLS99999.SubOtherMuteSet(Me.Name, 2, 1, strDescription, strErrMsg)
            OpenFileDialog1.Title = strDescription(0)

            Directory.SetCurrentDirectory(strCurrentFolder)
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                Directory.SetCurrentDirectory(strCurrentFolder)
                ' Resets the list to one element before the loop. Index 0 is then overwritten by
                ' the first saved path, because lngFileCnt starts at 0.
                ReDim CLS99999.dtsFileList(0)
                '「開く」ダイアログボックスで選択した全てのデータを読み込み
                For Each strFile In OpenFileDialog1.FileNames
                    '文件名称は最大１９０
                    If strFile.Length > 190 Then
                        Call CLS99999.FncReadErrMsg(18006, strErrMsg)
                        Exit Try
                    End If
                    If Not File.Exists(strFile) Then
                        Call CLS99999.FncReadErrMsg(18007, strErrMsg)
                        Exit Try
                    End If

                    sbFileName.Length = 0
                    ' The StringBuilder is reused for each file: it is cleared first and then
                    ' given one copy of the path.
                    sbFileName.Insert(0, strFile, 1)

                    'ＣＰＵカードファイル読込み
                    intRtn = DigiV99999.DTSA_DataRead(sbFileName, CLS99999.plSaveFileNum, sbSaveFileName)
                    ' If FncDLLErr returns True the handler leaves at once, so no further files
                    ' are read and no file is deleted.
                    If intRtn <> 0 Then
                        '異常終了の場合（DLLエラー処理）
                        If CLS99999.FncDLLErr(intRtn) = True Then Exit Sub
                    End If
                    '拉伸数组.改变大小
                    For lngCnt As Long = 1 To CLS99999.plSaveFileNum

                        ' Indexes run from 1 up to the count held in plSaveFileNum after the read.
                        ' Only return codes 0 and 11 add a path.
                        intRtn = DigiV99999.DTSA_GetCardReadSaveFilePath(lngCnt, sbSaveFileName)
                        If intRtn = 0 Or intRtn = 11 Then
                            ' ReDim Preserve grows the array by one each time. For example, three
                            ' accepted paths fill indices 0, 1 and 2 for a length of 3.
                            ReDim Preserve CLS99999.dtsFileList(lngFileCnt)
                            CLS99999.dtsFileList(lngFileCnt) = sbSaveFileName.ToString
                            lngFileCnt += 1
                        End If
                    Next
                Next

                'エラーが発生する場合

                If intRtn <> 0 And intRtn <> 11 Then
                    '異常終了の場合（DLLエラー処理）
                    If CLS99999.FncDLLErr(intRtn) = True Then

                    End If
                Else
                    ' The Using block disposes the result form after its modal ShowDialog returns.
                    Using DigiV00108F As New DigiV00108F
                        DigiV00108F.ShowDialog()
                        '读取完成,删除原始数据.
                        For Each strFile In OpenFileDialog1.FileNames
                            If File.Exists(strFile) Then
                                ' Source files are deleted only after the result dialog closes,
                                ' and only when the last return code was 0 or 11.
                                File.Delete(strFile)
                            End If
                        Next

                    End Using
                End If
            End If
            ' Restores the working directory after a normal run, including when the dialog is
            ' cancelled.
            Directory.SetCurrentDirectory(strCurrentFolder)
        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV01800F.cmdDataRead_Click", Err.Description, "")
        End Try

    End Sub


End Class
