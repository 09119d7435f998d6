Imports C1DigiUserSoftSetup

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The settings program's jobs, through its Sub Main and its dialog as the program joins them.
' (The end button and the end after a failed language load call End, which ends the process: they
' are not run here.)
Public Class SetupTests
    Private Shared Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    Private Shared Function IniText(ByVal dataFolder As String) As String
        Return "[PathName]" & vbCrLf & "DataFolder=" & dataFolder & vbCrLf & "[General]" & vbCrLf & "LeftStamp=運行管理者" & vbCrLf & "RightStamp=所長" & vbCrLf
    End Function

    ' Runs Sub Main; while its dialog is open, reads the dialog's texts, then closes every window.
    Private Shared Function RunMain(ByVal args() As String, ByVal closed As List(Of String)) As String()
        Dim shown As String() = Nothing
        Using closer As New ModalCloser(
            Sub()
                Dim f As IniSetting = Application.OpenForms.OfType(Of IniSetting)().FirstOrDefault()
                If f IsNot Nothing AndAlso shown Is Nothing Then shown = {f.txtDataFolder.Text, f.txtLeftStamp.Text, f.txtRightStamp.Text, f.grpStamp.Text}
            End Sub)
            SubMain.main(args)
            closed.AddRange(closer.Closed)
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub LanguageFileFillsTheMessageTablesOrFails()
        Assert.Equal(0L, fncLanguageSet())
        Assert.Equal("データ保存先のドライブが存在しません。", strMsgIniSetting(1, 1))
        Assert.Equal("DigiUserSoft.ini のあるフォルダを選択して下さい。", strMsgSubMain(2, 1))
        Assert.Equal("C1DigiUserSoft 設定", gstrDialogTitle)

        Dim lang As String = Path.Combine(Path.GetDirectoryName(GetType(SubMain).Assembly.Location), "Common.ini")
        File.Move(lang, lang & ".off")
        Try
            Assert.Equal(1L, fncLanguageSet())
            Assert.Equal("", strMsgSubMain(0, 1))
        Finally
            File.Move(lang & ".off", lang)
        End Try
    End Sub

    <Fact>
    Public Sub FolderArgumentShowsItsSettingsWithTheLanguageTexts()
        Dim dir As String = NewFolder()
        File.WriteAllText(Path.Combine(dir, "DigiUserSoft.ini"), IniText("/work/C1DigiUserSoftData"))
        Dim closed As New List(Of String)

        Dim shown As String() = RunMain({dir}, closed)

        Assert.Equal({"/work/C1DigiUserSoftData", "運行管理者", "所長", "印欄"}, shown)
        Assert.Equal({"IniSetting"}, closed)
    End Sub

    <Fact>
    Public Sub NoArgumentReadsTheSharedFileElseAsksForTheFolder()
        Dim profile As String = NewFolder()
        Dim sharedDir As String = Path.Combine(profile, "Application Data", "DigiUserSoftData")
        Directory.CreateDirectory(sharedDir)
        File.WriteAllText(Path.Combine(sharedDir, "C1DigiUserSoft.ini"), IniText("/shared/C1DigiUserSoftData"))
        Environment.SetEnvironmentVariable("allusersprofile", profile)
        Dim closed As New List(Of String)

        Assert.Equal("/shared/C1DigiUserSoftData", RunMain({}, closed)(0))
        Assert.Equal({"IniSetting"}, closed)

        ' A folder without the settings file: the folder prompt comes first (cancelled here).
        closed.Clear()
        Assert.Equal("", RunMain({NewFolder()}, closed)(0))
        Assert.Equal(2, closed.Count)
        Assert.NotEqual("IniSetting", closed(0))
    End Sub

    <Fact>
    Public Sub BrowseAppendsTheDataFolderNameOnce()
        fncLanguageSet()
        Dim form As New IniSetting
        form.Show()
        Using New ModalCloser(Nothing, form, accept:=True)
            form.btnDataFolderRef.PerformClick()
            Dim first As String = form.txtDataFolder.Text
            Assert.EndsWith("\C1DigiUserSoftData", first)
        End Using
        form.Close()
    End Sub

    <Fact>
    Public Sub SaveWritesTheKeysOrReportsWhatFails()
        fncLanguageSet()
        Dim dir As String = NewFolder()
        gstrIniFilePath = Path.Combine(dir, "DigiUserSoft.ini")
        File.WriteAllText(gstrIniFilePath, IniText(""))
        Using form As New IniSetting
            form.Show()

            ' An empty data folder has no drive: the message shows and nothing is written.
            form.txtDataFolder.Text = ""
            Assert.Equal(1, ModalCloser.Press(form.btnSetting, form).Count)
            Assert.True(form.Visible)
            Assert.Equal(IniText(""), File.ReadAllText(gstrIniFilePath))

            ' A file that cannot be written: the write error shows and the dialog stays.
            form.txtDataFolder.Text = dir & "/C1DigiUserSoftData"
            gstrIniFilePath = Path.Combine(dir, "missing", "DigiUserSoft.ini")
            Assert.Equal(1, ModalCloser.Press(form.btnSetting, form).Count)
            Assert.True(form.Visible)

            ' Saved: every key written as typed (a %NAME% folder too), the end message, the dialog closes.
            gstrIniFilePath = Path.Combine(dir, "DigiUserSoft.ini")
            Environment.SetEnvironmentVariable("SETUPTESTS_DIR", dir)
            form.txtDataFolder.Text = "%SETUPTESTS_DIR%\C1DigiUserSoftData"
            form.txtRightStamp.Text = "課長"
            Assert.Equal(1, ModalCloser.Press(form.btnSetting, form).Count)
            Assert.False(form.Visible)
            Dim saved As String = File.ReadAllText(gstrIniFilePath)
            Assert.Contains("DataFolder=%SETUPTESTS_DIR%\C1DigiUserSoftData", saved)
            Assert.Contains("FilePath=%SETUPTESTS_DIR%\C1DigiUserSoftData", saved)
            Assert.Contains("LeftStamp=運行管理者", saved)
            Assert.Contains("RightStamp=課長", saved)
        End Using
    End Sub
End Class
