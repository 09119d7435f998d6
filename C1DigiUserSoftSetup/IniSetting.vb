Option Strict Off
Option Explicit On

Partial Public Class IniSetting

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' These handlers are wired here, not with Handles, so removing these lines leaves them
        ' unhooked.
        AddHandler Me.Load, AddressOf Start_Load
        ' The handler is attached after InitializeComponent because btnSetting must already exist,
        ' and Load only fires once the form is shown.
        AddHandler btnSetting.Click, AddressOf btnSetting_Click
    End Sub

    Private Sub btnDataFolderRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDataFolderRef.Click

        ' Using disposes the dialog on every path out of this block, including the early Exit Sub
        ' on cancel.
        Using myBrowseFolder As New FolderBrowserDialog
            Dim myDataPath As String = ""

            myBrowseFolder.Description = strMsgIniSetting(0, 1)
            myBrowseFolder.RootFolder = System.Environment.SpecialFolder.MyComputer
            myBrowseFolder.ShowNewFolderButton = True

            If myBrowseFolder.ShowDialog() = DialogResult.OK Then
                myDataPath = myBrowseFolder.SelectedPath
                ' Appended only when absent, so picking the data folder itself is not nested:
                ' "D:\Work" becomes "D:\Work\C1DigiUserSoftData".
                If Not myDataPath.EndsWith(gcsDataFolderName) Then
                    myDataPath = myDataPath & gcsDataFolderName
                End If

                ' Any doubled backslash left by the join is collapsed to one.
                txtDataFolder.Text = myDataPath.Replace("\\", "\")
                ' The caret goes to the end so that the appended folder name stays visible in the
                ' box.
                txtDataFolder.Select(txtDataFolder.Text.Length, 0)
            Else
                ' On cancel the text box keeps its previous value.
                Exit Sub
            End If
        End Using

    End Sub

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        End
    End Sub

    Private Sub Start_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A single buffer serves all three reads, and its capacity caps how much of each value the
        ' API can return.
        Dim sbValue As New System.Text.StringBuilder(gciIniStrMaxLength)

        Me.Text = gstrDialogTitle
        subSetCtrlTextFromLanguageFile(fncGetAllControls(Me), Me.Name)

        ' A missing key returns the empty default, which leaves the box blank.
        GetPrivateProfileString(strIniDataFolderTable(0, 0), strIniDataFolderTable(0, 1), "", sbValue, sbValue.Capacity, gstrIniFilePath)
        txtDataFolder.Text = sbValue.ToString
        GetPrivateProfileString(strIniStampTable(0, 0), strIniStampTable(0, 1), "", sbValue, sbValue.Capacity, gstrIniFilePath)
        txtLeftStamp.Text = sbValue.ToString
        GetPrivateProfileString(strIniStampTable(1, 0), strIniStampTable(1, 1), "", sbValue, sbValue.Capacity, gstrIniFilePath)
        txtRightStamp.Text = sbValue.ToString
    End Sub

    Private Sub btnSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim strRoot As String = ""
        Dim intRet As Integer = 1
        Dim iLoop As Integer

        ' Environment variables are expanded before the root is taken. A relative path such as
        ' "Data" has root "", so the check below rejects it.
        If txtDataFolder.Text.Trim <> "" Then strRoot = System.IO.Path.GetPathRoot(Environment.ExpandEnvironmentVariables(txtDataFolder.Text))

        ' The data folder itself may not exist yet; its drive must.
        If strRoot = "" OrElse Not System.IO.Directory.Exists(strRoot) Then
            MsgBox(strMsgIniSetting(1, 1), MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, gstrDialogTitle)
            txtDataFolder.Focus()
            Exit Sub
        End If

        For iLoop = 0 To strIniDataFolderTable.GetLength(0) - 1
            ' A return of 0 means failure. intRet stays at 0 afterwards, but the remaining keys
            ' are still written.
            If WritePrivateProfileString(strIniDataFolderTable(iLoop, 0), strIniDataFolderTable(iLoop, 1), txtDataFolder.Text, gstrIniFilePath) = 0 Then intRet = 0
        Next
        If WritePrivateProfileString(strIniStampTable(0, 0), strIniStampTable(0, 1), txtLeftStamp.Text, gstrIniFilePath) = 0 Then intRet = 0
        If WritePrivateProfileString(strIniStampTable(1, 0), strIniStampTable(1, 1), txtRightStamp.Text, gstrIniFilePath) = 0 Then intRet = 0

        ' Keys that were already written are not undone, and the form stays open so the user can
        ' retry.
        If intRet = 0 Then
            MsgBox(strMsgIniSetting(3, 1), MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, gstrDialogTitle)
            Exit Sub
        End If

        MsgBox(strMsgIniSetting(2, 1), MsgBoxStyle.Information + MsgBoxStyle.OKOnly, gstrDialogTitle)
        ' The form closes only after every write has succeeded.
        Me.Close()
    End Sub
End Class
