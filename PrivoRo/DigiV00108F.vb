Imports System.IO

''' <summary>
''' 取込データ一覧: DTSA_DataRead が保存したデータ(dtsFileList)を並べ、選んだ１件をデータ表示画面で開く
''' </summary>
Public Class DigiV00108F

    Private Sub DigiV00108F_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strErrMsg As String = ""
        Dim strFile As String

        Try
            Call CLS99999.FncFormCtlMuteSet(Me, strErrMsg)

            ' 保存ファイル名: <データフォルダ>\Data\Public\RecData\yyyyMMdd\乗務員_車両_枝番....bin
            For Each strFile In CLS99999.dtsFileList
                ' Rows are added in dtsFileList order, so a list index is also the array index
                ' that cmdShow_Click reads and writes back.
                lstData.Items.Add(FncListText(strFile))
            Next
            If lstData.Items.Count > 0 Then lstData.SelectedIndex = 0

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00108F.DigiV00108F_Load", Err.Description)
        End Try
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click, lstData.DoubleClick
        Dim strErrMsg As String = ""
        Dim strFile As String
        Dim strFileNm() As String
        Dim strYmd As String
        Dim intIndex As Integer

        Try
            ' An empty list or no selection does nothing.
            If lstData.SelectedIndex < 0 Then Exit Sub
            intIndex = lstData.SelectedIndex
            strFile = CLS99999.dtsFileList(intIndex)
            ' A name such as 12_34_001.bin splits into "12", "34" and "001.bin", and the first
            ' three characters of the third part, "001", become the branch number.
            strFileNm = Path.GetFileName(strFile).Split("_"c)
            strYmd = Format(FncFileYmd(strFile), "yyyy/MM/dd")

            ' データ表示画面と日報印刷が読むキー
            CLS99999.gStrJyomuinCd = strFileNm(0)
            CLS99999.gStrSyaryoCd = strFileNm(1)
            CLS99999.gStrEdaNo = Strings.Left(strFileNm(2), 3)
            CLS99999.gdtKaisiYMD = CDate(strYmd)

            ' If the data does not load, the viewer is not opened and the list is left as it was.
            If CLS99999.FncBinFileToDataTable(strFileNm(0), strFileNm(1), strYmd, strYmd, CLS99999.gStrEdaNo, strErrMsg) = False Then Exit Sub

            Using frmView As New DigiV00200F
                frmView.ShowDialog()
            End Using

            ' 名前の保存でデータが改名されていれば、一覧も改名後のデータを指す
            CLS99999.dtsFileList(intIndex) = CLS99999.grSEARCH_FILE(0).strFilePath
            ' The line text is rebuilt from the new path, so the row and the array entry stay at
            ' the same index.
            lstData.Items(intIndex) = FncListText(CLS99999.dtsFileList(intIndex))

        Catch ex As Exception
            Call CLS99999.FncRebootErrMsg("DigiV00108F.cmdShow_Click", Err.Description)
        End Try
    End Sub

    ''' <summary>一覧の１行: 日付  乗務員  車両  枝番</summary>
    Private Function FncListText(ByVal pFile As String) As String
        ' The file name needs at least two "_" separators, or indexing the parts throws.
        Dim strFileNm() As String = Path.GetFileName(pFile).Split("_"c)
        Return Format(FncFileYmd(pFile), "yyyy/MM/dd") & "  " & strFileNm(0) & "  " & strFileNm(1) & "  " & Strings.Left(strFileNm(2), 3)
    End Function

    ''' <summary>保存先の日付フォルダ(yyyyMMdd)の日付</summary>
    Private Function FncFileYmd(ByVal pFile As String) As Date
        ' The parent folder name must be exactly eight digits in yyyyMMdd form, or ParseExact
        ' throws.
        Return Date.ParseExact(Path.GetFileName(Path.GetDirectoryName(pFile)), "yyyyMMdd", Nothing)
    End Function

End Class
