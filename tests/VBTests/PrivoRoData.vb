Imports PrivoRo

' Test helper for PrivoRo: a new %ALLUSERSPROFILE% holding the shipped settings (the shared INI,
' the language file and the masters), and trip files in the tachograph library's data format.
Friend Module PrivoRoData
    Public Function NewProfile() As String
        Dim profile As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim shipped As String = Path.Combine(Path.GetDirectoryName(GetType(DigiV99999).Assembly.Location), "DigiUserSoftData")
        Dim target As String = Path.Combine(profile, "Application Data", "DigiUserSoftData")
        For Each f As String In Directory.GetFiles(shipped, "*", SearchOption.AllDirectories)
            Dim dest As String = Path.Combine(target, f.Substring(shipped.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(dest))
            File.Copy(f, dest)
        Next
        Environment.SetEnvironmentVariable("ALLUSERSPROFILE", profile)
        Return profile
    End Function

    Public Function IniPath(ByVal profile As String) As String
        Return Path.Combine(profile, "Application Data", "DigiUserSoftData", "C1DigiUserSoft.ini")
    End Function

    Public Function DataFolder(ByVal profile As String) As String
        Return Path.Combine(profile, "Application Data", "DigiUserSoftData", "C1DigiUserSoftData")
    End Function

    ' CLS99999 made and read as Sub Main makes it, with the library opened on its INI.
    Public Sub StartAsMain(ByVal profile As String)
        Dim errMsg As String = ""
        SubMain.CLS99999 = New DigiV99999
        SubMain.CLS99999.gcIniName = IniPath(profile)
        SubMain.CLS99999.FncIniRead(errMsg)
        SubMain.CLS99999.FncMasterRead(errMsg)
        DigiV99999.DTSA_Open(0, 0, SubMain.CLS99999.gcIniName)
    End Sub

    ' A trip from start: idle a minute, a sudden start to 60 km/h, then 60 km/h for the given
    ' minutes, a sudden stop, idle a minute; the odometer starts at 1000 km.
    Public Function TripFile(ByVal start As Date, ByVal driver As Integer, ByVal car As Integer, ByVal driverName As String, ByVal minutes As Integer) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".dat")
        Dim text As New System.Text.StringBuilder
        text.AppendLine("C1DigiUserSoft data")
        text.AppendLine("DriverCode=" & driver)
        text.AppendLine("DriverName=" & driverName)
        text.AppendLine("DriverPostName=本社営業所")
        text.AppendLine("CarCode=" & car)
        text.AppendLine("CarName=品川100あ" & car)
        text.AppendLine("TollName1=東京")
        text.AppendLine("[Samples]")
        Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Dim distance As Double = 1000
        Dim drive As Integer = minutes * 120
        For i As Integer = 0 To 240 + drive + 16 - 1
            Dim speed As Double = 0
            If i >= 120 AndAlso i < 128 Then speed = (i - 119) * 7.5
            If i >= 128 AndAlso i < 128 + drive Then speed = 60
            If i >= 128 + drive AndAlso i < 136 + drive Then speed = 60 - (i - 127 - drive) * 7.5
            distance += speed / 7200
            text.AppendLine(start.AddSeconds(i / 2).ToString("yyyy/MM/dd HH:mm:ss.", inv) & If(i Mod 2 = 1, "5", "0") & "," & speed.ToString("0.0", inv) & "," & If(speed = 0, 650, CInt(900 + speed * 25)).ToString(inv) & "," & distance.ToString("0.00", inv))
        Next
        IO.File.WriteAllText(file, text.ToString())
        Return file
    End Function
End Module
