Imports PrivoRo

' PrivoRo's jobs through its start, its forms and the tachograph library stand-in, each test on a
' new shared settings folder.
Public Class PrivoRoTests
    Private ReadOnly profile As String = NewProfile()

    Private Shared Function Cls() As DigiV99999
        Return SubMain.CLS99999
    End Function

    ' Runs Sub Main; while its first form is open, reads it and presses 戻る, which ends Sub Main.
    Private Shared Function RunMain(ByVal args() As String, ByVal read As Func(Of Form, String)) As String
        Dim shown As String = Nothing
        Dim closer As ModalCloser = Nothing
        closer = New ModalCloser(
            Sub()
                If Application.OpenForms.Count = 0 Then Exit Sub
                Dim f As Form = Application.OpenForms(0)
                If shown IsNot Nothing Then
                    shown &= " still open"
                    f.Close()
                    Exit Sub
                End If
                shown = read(f)
                closer.Answered.Add(f)
                f.BeginInvoke(New Action(AddressOf CType(f.CancelButton, Button).PerformClick))
            End Sub)
        SubMain.Main(args)
        closer.Dispose()
        Return shown
    End Function

    ' Imports the files through the data import button; the list form that follows is closed.
    Private Shared Function Import(ByVal form As DigiV01810F, ByVal file As String) As List(Of String)
        Using closer As New ModalCloser(Nothing, form) With {.FileName = file}
            form.cmdDataRead.PerformClick()
            Return closer.Closed
        End Using
    End Function

    <Fact>
    Public Sub StartOpensCardInitialisationOrDataManagement()
        Dim shown As String = RunMain({"DigiV01300F"}, Function(f) f.Name & " " & CType(f, DigiV01300F).cmbCrew.Items.Count)
        Assert.Equal("DigiV01300F 3", shown)

        shown = RunMain({}, Function(f) f.Name & " " & CType(f, DigiV01810F).cmbFee.Value)
        Assert.Equal("DigiV01810F 400", shown)
        Assert.Equal(Path.Combine(profile, "Application Data", "DigiUserSoftData", "Language.ini").Replace("/", "\"), Cls().grPathName.StrLanguageFile.Replace("/", "\"))
    End Sub

    <Fact>
    Public Sub ImportStoresTheRecordListsItAndDeletesTheSource()
        StartAsMain(profile)
        Dim trip As String = TripFile(#12/14/2026 8:00:00 AM#, 1, 45, "山田 太郎", 10)
        Using form As New DigiV01810F
            form.Show()
            Dim closed As List(Of String) = Import(form, trip)

            Dim saved As String = Path.Combine(DataFolder(profile), "Data", "Public", "RecData", "20261214", "00000001_00000045_001.bin")
            Assert.True(File.Exists(saved))
            Assert.Equal({saved}, Cls().dtsFileList)
            Assert.Equal({"DialogForm", "DigiV00108F"}, closed)
            Assert.False(File.Exists(trip))

            ' The same driver and car on the same day get the next number.
            Import(form, TripFile(#12/14/2026 1:00:00 PM#, 1, 45, "山田 太郎", 10))
            Assert.EndsWith("00000001_00000045_002.bin", Cls().dtsFileList(0))
        End Using
    End Sub

    <Fact>
    Public Sub ImportOfAFileThatIsNoDataFileShowsTheLibraryError()
        StartAsMain(profile)
        Dim notData As String = Path.GetTempFileName()
        File.WriteAllText(notData, "hello")
        Using form As New DigiV01810F
            form.Show()
            Dim closed As List(Of String) = Import(form, notData)

            ' The library's message (shown twice, in the file loop and after it), no list, the
            ' file kept.
            Assert.Equal({"DialogForm", "MessageBoxForm", "MessageBoxForm"}, closed)
            Assert.True(File.Exists(notData))
        End Using
    End Sub

    ' Imports the trips as the import button does; the saved files.
    Private Shared Function ImportTrips(ByVal ParamArray trips() As String) As String()
        Dim files As New List(Of String)
        Using form As New DigiV01810F
            form.Show()
            For Each trip As String In trips
                Import(form, trip)
                files.AddRange(Cls().dtsFileList)
            Next
        End Using
        Return files.ToArray()
    End Function

    ' Opens the first file in the data view from the imported list and, while the view is open,
    ' reads it (and may work in it); then every window is closed, its questions answered Yes.
    Private Shared Function View(ByVal read As Func(Of DigiV00200F, String()), ByVal ParamArray files() As String) As String()
        Dim shown As String() = Nothing
        Cls().dtsFileList = files
        Using list As New DigiV00108F
            list.Show()
            Using New ModalCloser(
                Sub()
                    Dim v As DigiV00200F = Application.OpenForms.OfType(Of DigiV00200F)().FirstOrDefault()
                    If v IsNot Nothing AndAlso shown Is Nothing Then shown = read(v)
                End Sub, list, accept:=True)
                list.cmdShow.PerformClick()
            End Using
        End Using
        Return shown
    End Function

    ' A click on a time scale box, as the mouse gives it.
    Private Shared Sub ClickBox(ByVal box As CheckBox)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ViewShowsTheChosenRecord()
        StartAsMain(profile)
        Dim files As String() = ImportTrips(TripFile(#12/14/2026 8:00:00 AM#, 1, 45, "山田 太郎", 10))
        ' A stray file in the day folder is passed over.
        File.WriteAllText(Path.Combine(Path.GetDirectoryName(files(0)), "notes.bin"), "")
        Dim shown As String() = View(Function(v)
                                         Dim read As String() = {v.CmbCrew_Degi.Text, v.LblCarNo_Degi.Text, v.LblRecStart_Degi.Text, v.LblRecTime_Degi.Text,
                                                                 v.LblDistanceInfo_Degi.Text, v.LblDriveTimeInfo_Degi.Text, v.LblMaxSpeedInfo_Degi.Text, v.TxtArea1_Degi.Text,
                                                                 String.Join(",", v.CmbDateSelect_Degi.Items.Cast(Of Object)())}
                                         ' The guide at 08:03 on the whole day; the eight-hour scale and the way
                                         ' back keep it there.
                                         v.HsbGuideLine.Value = 161
                                         ClickBox(v.ChkTimeSelect2_Degi)
                                         Dim eightHours As String = v.lblGuideTimeMin.Text
                                         ClickBox(v.ChkTimeSelect1_Degi)
                                         Return read.Concat({eightHours, v.lblGuideTimeMin.Text}).ToArray()
                                     End Function, files)

        Assert.Equal({"山田 太郎", "品川100あ45", "2026/12/14 08:00:00", "00:12:07", "10km"}, shown.Take(5))
        Assert.Equal({"00:10:07", "60", "東京", "2026/12/14", "08:03", "08:03"}, shown.Skip(5))
        Assert.Equal("1", Cls().gStrJyomuinCd.TrimStart("0"c))
        Assert.Equal("001", Cls().gStrEdaNo)
        Dim errMsg As String = ""
        Using closer As New ModalCloser(Nothing)
            Assert.True(Cls().FncBinFileToDataTable("1", "45", "2026/12/14", "2026/12/14", "001", errMsg))
            Assert.Empty(closer.Closed)
        End Using
    End Sub

    <Fact>
    Public Sub ARecordOverMidnightOffersBothDays()
        StartAsMain(profile)
        Dim shown As String() = View(Function(v) v.CmbDateSelect_Degi.Items.Cast(Of Object)().Select(Function(o) o.ToString()).Append(v.lblGuideDistMin.Text).ToArray(),
                                     ImportTrips(TripFile(#12/14/2026 11:55:00 PM#, 2, 46, "佐藤 花子", 10)))

        ' The guide starts at 12:00 on the first day, before the record: no values.
        Assert.Equal({"2026/12/14", "2026/12/15", "---"}, shown)
    End Sub

    <Fact>
    Public Sub EditedNamesAreSavedIntoTheRecord()
        StartAsMain(profile)
        Dim imported As String = ImportTrips(TripFile(#12/14/2026 8:00:00 AM#, 1, 45, "山田 太郎", 10))(0)

        ' A new driver and area, registered: the record is written and named for the new driver.
        View(Function(v)
                 v.CmbCrew_Degi.SelectedValue = 2
                 v.TxtArea2_Degi.Text = "横浜"
                 v.CmdRun_Degi.PerformClick()
                 Return {v.CmdRun_Degi.Enabled.ToString()}
             End Function, imported)
        ' The list holds the renamed record.
        Dim renamed As String = Cls().dtsFileList(0)
        Assert.EndsWith("00000002_00000045_001.bin", renamed)
        Assert.False(File.Exists(imported))
        Assert.Equal({"佐藤 花子", "横浜"}, View(Function(v) {v.CmbCrew_Degi.Text, v.TxtArea2_Degi.Text}, renamed))

        ' Closing with unsaved edits asks first; Yes saves them.
        View(Function(v)
                 v.TxtArea3_Degi.Text = "川崎"
                 Return {v.CmdRun_Degi.Enabled.ToString()}
             End Function, renamed)
        Assert.Equal({"川崎"}, View(Function(v) {v.TxtArea3_Degi.Text}, renamed))

        ' Yes with an area the check refuses (00004): the view stays open with the edits.
        Using v As New DigiV00200F, closer As New ModalCloser(Nothing, v, accept:=True)
            v.Show()
            v.TxtArea3_Degi.Text = "川,崎"
            v.Close()
            Assert.Equal({"MessageBoxForm", "MessageBoxForm"}, closer.Closed)
            Assert.True(v.Visible)
            Assert.Equal("川,崎", v.TxtArea3_Degi.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TextCheckRejectsEmptyLongBadAndWrongWidthTexts()
        Dim cls As New DigiV99999
        Dim msg As String = ""
        Assert.Equal(0, cls.FncTextChk("東京", True, 20, 0, msg))
        Assert.Equal(-1, cls.FncTextChk(" ", False, 20, 0, msg))
        Assert.Equal(0, cls.FncTextChk("", True, 20, 0, msg))
        Assert.Equal(-2, cls.FncTextChk("あいうえおかきくけこさ", True, 20, 0, msg))
        Assert.Equal(0, cls.FncTextChk("あいうえおかきくけこ", True, 20, 0, msg))
        Assert.Equal(-3, cls.FncTextChk("東京,横浜", True, 20, 0, msg))
        Assert.Equal(-3, cls.FncTextChk("東京""", True, 20, 0, msg))
        Assert.Equal(-4, cls.FncTextChk("ABC", True, 20, 2, msg))
        Assert.Equal(-4, cls.FncTextChk("東京", True, 20, 1, msg))
        Assert.Equal(0, cls.FncTextChk("ABC", True, 20, 1, msg))
    End Sub

    ' Opens the record in the data view, presses its print button and answers the print mode
    ' dialog (choose sets the span; accepted with OK, else cancelled); the view is closed when no
    ' other window is left. The answered windows.
    Private Shared Function Print(ByVal file As String, ByVal choose As Action(Of DigiV00206D), ByVal ok As Boolean) As List(Of String)
        Cls().dtsFileList = {file}
        Using list As New DigiV00108F
            list.Show()
            Dim closer As ModalCloser = Nothing
            closer = New ModalCloser(
                Sub()
                    Dim v As DigiV00200F = Application.OpenForms.OfType(Of DigiV00200F)().FirstOrDefault()
                    Dim d As DigiV00206D = Application.OpenForms.OfType(Of DigiV00206D)().FirstOrDefault()
                    If d IsNot Nothing Then choose(d)
                    If v Is Nothing Then Exit Sub
                    If closer.Answered.Add(v) Then
                        v.BeginInvoke(New Action(AddressOf v.CmdPrint_Degi.PerformClick))
                    ElseIf Application.OpenForms.Count = 2 Then
                        v.BeginInvoke(New Action(AddressOf v.Close))
                    End If
                End Sub, list, accept:=ok)
            list.cmdShow.PerformClick()
            closer.Dispose()
            Return closer.Closed
        End Using
    End Function

    <Fact>
    Public Sub PrintShowsTheDailyReportForTheChosenSpan()
        StartAsMain(profile)
        Dim file As String = ImportTrips(TripFile(#12/14/2026 8:00:00 AM#, 1, 45, "山田 太郎", 10))(0)

        Assert.Equal({"DigiV00206D", "DigiV00106F"}, Print(file, Sub(d) d.Rad24H.Checked = True, True))
        Assert.Equal({"DigiV00206D", "DigiV00106F"}, Print(file, Sub(d) d.Rad8H.Checked = True, True))
        Assert.Equal({"DigiV00206D", "DigiV00106F"}, Print(file, Sub(d) d.Rad4M.Checked = True, True))
        ' Cancel prints nothing.
        Assert.Equal({"DigiV00206D"}, Print(file, Sub(d) d.Rad24H.Checked = True, False))
    End Sub

    <Fact>
    Public Sub TimesAndDistancesAreFormattedForTheViewAndTheReport()
        Dim calc As New DigiV99999
        Assert.Equal({"25", "25:01", "25:01:01", "", ""}, {2, 4, 6, 3, 5}.Select(Function(flag) calc.FncChangeTime(90061, flag)))
        Assert.Equal(12.3, calc.FncChangeKyori(12345), 9)
        Assert.Equal(12345000.0, calc.FncChangeKyori(12345, 1), 9)
    End Sub

    <Fact>
    Public Sub ReportPagesCoverTheRecordInSlotsOfTheSpan()
        Dim calc As New DigiV99999
        Assert.Equal(1, calc.pageCoutByTimeType(#12/14/2026#, #12/14/2026 11:59:59 PM#, 24))
        Assert.Equal(3, calc.pageCoutByTimeType(#12/14/2026#, #12/14/2026 11:59:59 PM#, 8))
        Assert.Equal(6, calc.pageCoutByTimeType(#12/14/2026#, #12/15/2026 11:59:59 PM#, 8))
        Assert.Equal(360, calc.pageCoutByTimeType(#12/14/2026#, #12/14/2026 11:59:59 PM#, 0))
        Assert.Equal(2, calc.pageCoutByTimeType(#12/14/2026 7:44:00 AM#, #12/14/2026 7:51:59 AM#, 0))

        ' The slots that hold the record's start and end: 08:00:00 to 08:12:07.
        StartAsMain(profile)
        View(Function(v) {""}, ImportTrips(TripFile(#12/14/2026 8:00:00 AM#, 1, 45, "山田 太郎", 10)))
        Dim first As Date, last As Date
        Cls().SubGetPrintDate(first, last, 8)
        Assert.Equal({#12/14/2026 8:00:00 AM#, #12/14/2026 3:59:59 PM#}, {first, last})
        Cls().SubGetPrintDate(first, last, 0)
        Assert.Equal({#12/14/2026 8:00:00 AM#, #12/14/2026 8:15:59 AM#}, {first, last})
    End Sub

    <Fact>
    Public Sub CardInitialisationWritesTheCrewOnTheCardOrFindsNoReader()
        Dim card As String = Path.Combine(profile, "card")
        Directory.CreateDirectory(card)
        ' Without a card folder the reader is not found (9000): no message, nothing written.
        StartAsMain(profile)
        Using form As New DigiV01300F
            form.Show()
            Assert.Equal({"MessageBoxForm"}, ModalCloser.Press(form.cmdInit, form, accept:=True))
        End Using
        Assert.False(File.Exists(Path.Combine(card, "CARD.INI")))

        ' The card folder plays the card: the chosen crew, the 24-hour flag, no force.
        Dim ini As String = File.ReadAllText(IniPath(profile)).Replace("CardFolder=", "CardFolder=" & card)
        File.WriteAllText(IniPath(profile), ini)
        StartAsMain(profile)
        Using form As New DigiV01300F
            form.Show()
            form.cmbCrew.SelectedValue = 3
            form.chk24h.Checked = True
            Assert.Equal({"MessageBoxForm", "MessageBoxForm"}, ModalCloser.Press(form.cmdInit, form, accept:=True))
        End Using
        Dim written As String = File.ReadAllText(Path.Combine(card, "CARD.INI"))
        Assert.Contains("DriverCode=3", written)
        Assert.Contains("Record24H=1", written)
        Assert.Contains("ForceInit=0", written)
    End Sub

    <Fact>
    Public Sub BackupCopiesTheDataFolderAndTheSettings()
        StartAsMain(profile)
        Dim target As String = Path.Combine(profile, "backup")
        Dim dated As String = Path.Combine(target, Date.Now.ToString("yyyyMMdd"))
        Using form As New DigiV01810F
            form.Show()
            Assert.Equal("", form.txtBuckUp.Text)

            ' A new folder: created on Yes (18001), copied, done (18004); the folder is stored.
            form.txtBuckUp.Text = target
            form.chkDateFolder.Checked = True
            Assert.Equal({"MessageBoxForm", "MessageBoxForm"}, ModalCloser.Press(form.cmdBuckUp, form, accept:=True))
            Assert.True(File.Exists(Path.Combine(dated, "CrewMaster.csv")))
            Assert.True(File.Exists(Path.Combine(dated, "C1DigiUserSoft.ini")))
            Assert.Contains("BackUp=" & target, File.ReadAllText(IniPath(profile)))

            ' The dated folder exists: overwrite asked (18002), then done.
            Assert.Equal({"MessageBoxForm", "MessageBoxForm"}, ModalCloser.Press(form.cmdBuckUp, form, accept:=True))

            ' A path over 190 characters is refused (18003) and nothing is copied.
            form.txtBuckUp.Text = Path.Combine(profile, New String("x"c, 191))
            Assert.Equal({"MessageBoxForm"}, ModalCloser.Press(form.cmdBuckUp, form, accept:=True))
            Assert.False(Directory.Exists(form.txtBuckUp.Text))

            ' No data folder: 18005.
            Directory.Delete(DataFolder(profile), True)
            form.txtBuckUp.Text = target
            form.chkDateFolder.Checked = False
            Assert.Equal({"MessageBoxForm", "MessageBoxForm"}, ModalCloser.Press(form.cmdBuckUp, form, accept:=True))
        End Using
    End Sub

    <Fact>
    Public Sub SettingsMastersAndMessagesAreReadAsTheProgramReadsThem()
        StartAsMain(profile)
        Dim errMsg As String = ""
        Assert.Equal("運行管理者", Cls().grGeneral.StrLeftStamp)
        Assert.Equal(400, Cls().grSetting.IntSavePeriod)
        Assert.Equal("CrewMaster.csv", Cls().grFileName.StrCrewMasterFile)
        Assert.Equal({"山田 太郎", "佐藤 花子", "鈴木 一郎"}, Cls().gdtCrew.Cast(Of Crew.CrewMasterTblRow)().Select(Function(r) r.JyoumuinNm))

        ' Only the first %NAME% is expanded.
        Dim p As String = "%ALLUSERSPROFILE%\a\%HOME%"
        Assert.True(Cls().FncGetenvironment(p))
        Assert.Equal(profile & "\a\%HOME%", p)

        ' Lines go into the table by position; a line with too many fields ends the reading with
        ' the error message.
        Dim table As New Crew.CrewMasterTblDataTable
        Using closer As New ModalCloser(Nothing)
            Using reader As New StreamReader(New MemoryStream(Text.Encoding.UTF8.GetBytes("7,甲,コウ,本社,0," & vbLf & "8,乙,オツ,本社,0,,9,9" & vbLf & "9,丙,ヘイ,本社,0,")))
                Cls().FncStreamReaderTo(reader, table)
            End Using
            Assert.Equal({"MessageBoxForm"}, closer.Closed)
        End Using
        Assert.Equal({"甲"}, table.Cast(Of Crew.CrewMasterTblRow)().Select(Function(r) r.JyoumuinNm))

        ' The crew list: sorted by the kana name, a blank entry first unless pSpaceFlg.
        Using box As New ComboBox
            Cls().FncCboSet(box, "CrewMasterFile", False, errMsg)
            Dim listed As MyList() = CType(box.DataSource, ArrayList).Cast(Of MyList)().ToArray()
            Assert.Equal({"", "佐藤 花子", "鈴木 一郎", "山田 太郎"}, listed.Select(Function(i) i.Name))
            Assert.Equal(2, listed(1).ItemData)
        End Using

        ' A message's type and buttons come from its text: "Q,3" asks Yes/No; the answer is returned.
        Using closer As New ModalCloser(Nothing, accept:=True)
            Assert.Equal(CInt(MsgBoxResult.Yes), Cls().FncReadErrMsg("18001", errMsg))
            ' A library code with no text, or one not to show, lets the caller go on (True)
            ' without a message; a shown one stops it (False).
            Assert.True(Cls().FncDLLErr(3501))
            Assert.False(Cls().FncDLLErr(3001))
            Assert.Equal({"MessageBoxForm", "MessageBoxForm"}, closer.Closed)
        End Using

        ' Without the crew master the crew list stays empty and the car master is still read.
        File.Delete(Path.Combine(DataFolder(profile), "CrewMaster.csv"))
        Using closer As New ModalCloser(Nothing)
            StartAsMain(profile)
            Assert.True(Cls().FncMasterRead(errMsg))
            Assert.Empty(closer.Closed)
        End Using
        Assert.Equal(0, Cls().gdtCrew.Rows.Count)
        Assert.NotEqual(0, Cls().gdtCar.Rows.Count)
    End Sub
End Class
