' Shared state and helpers for the converter's forms: the file list, output-format strings, mode
' flags and a cached temp folder. LogsForm_Add sends messages to the log form's text boxes when
' AdminMode is on. Otherwise it keeps only error messages, in a private buffer that SendReport
' later sends to a remote address. That address comes from a settings document that is downloaded,
' decrypted and parsed with GetTag. WMI helpers return antivirus, firewall, OS and processor
' details as strings, with fixed fallback values on failure. Create_TempFolder builds and caches a
' hidden working folder in TempFolder, so callers should use it rather than reading TempFolder
' directly.
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.IO
Imports System.Net
Imports System.Text

Module MainModule
    Public FileList As FileListControl
    Public FileList_SelectedItemIndex As Long

    Public AllowToAddFile As Boolean = True
    Public MergeOutputFiles As Boolean = False

    ''' <summary>
    ''' Each format string is read from Bf_Encrypted_Data once, when the module is first used;
    ''' OutputFormatSetting_Current starts empty.
    ''' </summary>
    Public OutputFormatSetting_MP3 As String = Bf_Encrypted_Data(296335101).ToString
    Public OutputFormatSetting_WAV As String = Bf_Encrypted_Data(1337752545).ToString
    Public OutputFormatSetting_OGG As String = Bf_Encrypted_Data(2285175090).ToString
    Public OutputFormatSetting_WMA As String = Bf_Encrypted_Data(114011950).ToString
    Public OutputFormatSetting_M4A As String = Bf_Encrypted_Data(2748067977).ToString
    Public OutputFormatSetting_AAC As String = Bf_Encrypted_Data(3235319710).ToString
    Public OutputFormatSetting_PLAYER As String = Bf_Encrypted_Data(627271747).ToString
    Public OutputFormatSetting_FLAC As String = Bf_Encrypted_Data(3029046188).ToString
    Public OutputFormatSetting_MORE As String = Bf_Encrypted_Data(3373199443).ToString
    Public OutputFormatSetting_Current As String = String.Empty
    Public TempFolder As String = ""
    Public AdminMode As Boolean = False
    Public AppTypeMode As AppType = AppType.AppConverter
    Public Enum LogsSection
        FileInfo = 0
        ConversionLog = 1
        DownloadLog = 2
        ErrorMsg = 3
        InputLog = 4
    End Enum

    ''' <summary>
    ''' In admin mode, FileInfo and DownloadLog replace their box's text, ErrorMsg and InputLog
    ''' append, and ConversionLog replaces unless the keep-log checkbox is ticked. Outside admin
    ''' mode only ErrorMsg is kept, in Report_ErrorMsg, and other sections are dropped. Any
    ''' exception is swallowed, so logging can never interrupt the caller.
    ''' </summary>
    Public Sub LogsForm_Add(ByVal Text As String, SectionsName As LogsSection)
        Try
            If AdminMode = True Then
                Dim e As FrmLogs = My.Forms.FrmLogs
                Dim IsAllowedToAddToLog As Boolean = e.CheckBox_DoNotClearLog.Checked
                Select Case SectionsName
                    Case LogsSection.FileInfo
                        e.TextBox_FileInfo.Text = Text
                    Case LogsSection.ConversionLog
                        If IsAllowedToAddToLog = False Then
                            e.TextBox_ConversionLog.Text = ""
                            e.TextBox_ConversionLog.Text = Text & Bf_Encrypted_Data(1330875219)
                        Else
                            ' The separator goes in only when the box already has text, so the
                            ' first appended entry does not start with one.
                            If e.TextBox_ConversionLog.Text <> "" Then
                                e.TextBox_ConversionLog.Text = e.TextBox_ConversionLog.Text & Bf_Encrypted_Data(343388519)
                            End If
                            e.TextBox_ConversionLog.Text = e.TextBox_ConversionLog.Text & Text & Bf_Encrypted_Data(852641021)
                        End If
                    Case LogsSection.DownloadLog
                        e.TextBox_DownloadLog.Text = ""
                        e.TextBox_DownloadLog.Text = Text & Bf_Encrypted_Data(1330875219)
                    Case LogsSection.ErrorMsg
                        e.TextBox_ErrorMsg.Text = e.TextBox_ErrorMsg.Text & Text & Bf_Encrypted_Data(1330875219)
                    Case LogsSection.InputLog
                        e.TextBox_InputLog.Text = e.TextBox_InputLog.Text & Text & Bf_Encrypted_Data(2299472691)
                End Select
            Else
                Select Case SectionsName
                    Case LogsSection.ErrorMsg
                        ' Only SendReport reads this buffer; it keeps growing with each error for
                        ' as long as the module is loaded.
                        Report_ErrorMsg = Report_ErrorMsg & Text & Bf_Encrypted_Data(202904553)
                End Select
            End If

        Catch ex As Exception
        End Try
    End Sub

    Public Enum ShowDiscSize
        ByteSize = 0
        ConvertedSize = 1
    End Enum

    Public Enum AppType
        AppConverter = 0
        AppExtractor = 1
        AppDownloader = 2
        AppBurner = 3
        AppRecorder = 4
        AppCDRipper = 5
    End Enum

    Public CommandList As New ListBox
    Public wm As Boolean = False
    Private Report_ErrorMsg As String = ""
    Public Original_OS_Language As String = ""
    Public Original_OS_LanguageName As String = ""

    ''' <summary>
    ''' Returns at once without a connection or with an empty buffer. It hides the window that
    ''' matches AppTypeMode and downloads the settings text. The report goes out only if the current
    ''' product name and version appear among the numbered tags in that text. Any failure anywhere
    ''' ends the method silently.
    ''' </summary>
    Public Sub SendReport()
        Try
            If Not Activate.CheckInternetConnection() Or Trim(Report_ErrorMsg) = "" Then
                Exit Sub
            End If
            Report_ErrorMsg = Replace(Report_ErrorMsg, Bf_Encrypted_Data(4040868764), "")
            Report_ErrorMsg = Replace(Report_ErrorMsg, Bf_Encrypted_Data(3309178443), "")
            Select Case AppTypeMode
                Case AppType.AppBurner
                    FrmBurnAudioCD.Hide()
                Case AppType.AppRecorder
                    FrmAudioRecorder.Hide()
                Case AppType.AppCDRipper
                    FrmCDRipper.Hide()
                Case Else
                    FrmMain.Hide()
            End Select

            ' ServicePointManager is process-wide, so this also forces TLS 1.2 for every later
            ' request made by the application.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12                                              'Use Tls1.2 Protocol

            Dim wc As New Net.WebClient
            Dim DInfo As String = wc.DownloadString(My.Settings.SendEmailSettingLink)
            ' The first 20 characters are passed as the second argument and the rest as the first;
            ' a 100-character download splits into 20 and 80. Text shorter than 20 characters
            ' throws, and the outer Catch then drops the report.
            DInfo = Activate.GetDecryptedString(Right(DInfo, Len(DInfo) - 20), Left(DInfo, 20))
            Dim ReportTagIndex As Integer = 0
            Dim WebsiteData As String = ""
            Dim ReportListed As Boolean = False

' Tag names are a fixed prefix plus 0, 1, 2 and so on. With a default of "", a missing or blank
' tag returns "" and ends the loop, so the tag after the last one is always read once.
NextReportTag:
            WebsiteData = GetTag(DInfo, Bf_Encrypted_Data(298200193) & ReportTagIndex.ToString, "")
            If WebsiteData = My.Application.Info.ProductName & Bf_Encrypted_Data(1890113979) & My.Application.Info.Version.ToString Then
                ReportListed = True
            End If
            ReportTagIndex = ReportTagIndex + 1
            If WebsiteData <> "" Then
                GoTo NextReportTag
            End If
            If ReportListed = False Then
                Exit Sub
            End If

            Dim d As String = ""
            ' The registry read has its own Try, so a failure puts a fixed value in d instead of
            ' abandoning the whole report.
            Try
                d = Bf_Encrypted_Data(2020943096) & Trim(My.Computer.Registry.GetValue(My.Settings.RegistryPath, Bf_Encrypted_Data(1915675545), ""))
            Catch
                d = Bf_Encrypted_Data(615558653)
            End Try
            ' Only the error text is URL-encoded; the product, activation, OS, language and
            ' registry fields are joined as they are.
            Dim Info As String = My.Application.Info.ProductName & Bf_Encrypted_Data(1890113979) & My.Application.Info.Version.ToString & Bf_Encrypted_Data(2494928006) & Activate.IsAppActivated.ToString & Bf_Encrypted_Data(3667169007) & Activate.GetActivationInfo & Bf_Encrypted_Data(2494928006) & GetOSVersion() & Bf_Encrypted_Data(1890113979) & Original_OS_Language & Bf_Encrypted_Data(2486394406) & Trim(My.Computer.Registry.GetValue(My.Settings.RegistryPath, Bf_Encrypted_Data(358747767), "")) & Bf_Encrypted_Data(1330875219) & wm.ToString & Bf_Encrypted_Data(2486394406) & d & Bf_Encrypted_Data(2300747202) & WebUtility.UrlEncode(Report_ErrorMsg) & Bf_Encrypted_Data(2300747202)
            Dim wc2 As New Net.WebClient
            ' The base address comes from the settings document; every occurrence of one separator
            ' in Info is swapped for another value before the two are joined.
            Dim UrlV As String = GetTag(DInfo, Bf_Encrypted_Data(3614073581), "") & Bf_Encrypted_Data(3519203058) & Replace(Info, Bf_Encrypted_Data(2494928006), Bf_Encrypted_Data(3919798507))
            wc2.DownloadString(UrlV)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Adds a property of every WMI object found, with no separator between entries. Different
    ''' fixed fallbacks tell "nothing found" apart from "query failed".
    ''' </summary>
    Public Function GetAntivirus() As String
        Try
            GetAntivirus = String.Empty
            ' IIf returns Object and evaluates both branches; the scope suffix depends on whether
            ' the OS full name contains a given string.
            Dim wmipathstr As String = Bf_Encrypted_Data(3701770426) & IIf(My.Computer.Info.OSFullName.Contains(Bf_Encrypted_Data(1474260528)), "", Bf_Encrypted_Data(262601124)).ToString
            Dim searcher As New ManagementObjectSearcher(wmipathstr, Bf_Encrypted_Data(2273434213))
            Dim prdlist As ManagementObjectCollection = searcher.Get()
            For Each prd As ManagementObject In prdlist
                GetAntivirus = GetAntivirus & prd(Bf_Encrypted_Data(1866852511)).ToString
            Next

            If GetAntivirus = String.Empty Then
                GetAntivirus = Bf_Encrypted_Data(360505579)
            End If
        Catch
            GetAntivirus = Bf_Encrypted_Data(10687815)
        End Try
    End Function
    ''' <summary>
    ''' Works the same way as GetAntivirus, with its own scope test, query, property and fallback
    ''' strings.
    ''' </summary>
    Public Function GetFirewall() As String
        Try
            GetFirewall = String.Empty
            Dim wmipathstr As String = Bf_Encrypted_Data(3701770426) & IIf(My.Computer.Info.OSFullName.Contains(Bf_Encrypted_Data(2197649255)), "", Bf_Encrypted_Data(2577696062)).ToString
            Dim searcher As New ManagementObjectSearcher(wmipathstr, Bf_Encrypted_Data(1802831511))
            Dim prdlist As ManagementObjectCollection = searcher.Get()
            For Each prd As ManagementObject In prdlist
                GetFirewall = GetFirewall & prd(Bf_Encrypted_Data(2588041211)).ToString
            Next

            If GetFirewall = String.Empty Then
                GetFirewall = Bf_Encrypted_Data(2291228715)
            End If
        Catch
            GetFirewall = Bf_Encrypted_Data(987607350)
        End Try
    End Function
    ''' <summary>
    ''' When the query returns several objects, the last one wins because each pass overwrites the
    ''' result; any failure leaves "".
    ''' </summary>
    Public Function GetOSVersion() As String
        Dim objItem
        GetOSVersion = ""
        Try
            Dim objWMIService As New ManagementObjectSearcher(Bf_Encrypted_Data(316384840))
            For Each objItem In objWMIService.Get()
                Dim Major As String = objItem(Bf_Encrypted_Data(2581879412)).ToString
                GetOSVersion = objItem(Bf_Encrypted_Data(3589058038)).ToString & Bf_Encrypted_Data(2050157688) & Major
            Next
        Catch
        End Try
    End Function
    ''' <summary>
    ''' Uses late-bound COM through GetObject and CallByName instead of System.Management. It joins
    ''' one property value per returned object with a separator and returns "" on any exception.
    ''' </summary>
    Public Function ProcessorSpeed() As String
        Try

            Dim objWMIService As Object
            Dim objItems As Object

            Dim objItem As Object

            Dim s As String = ""

            objWMIService = GetObject(Bf_Encrypted_Data(1096998157))

            objItems = CallByName(objWMIService, Bf_Encrypted_Data(3910163062), CallType.Method, Bf_Encrypted_Data(3123257430))

            For Each objItem In objItems

                If s <> "" Then
                    s = s & Bf_Encrypted_Data(852641021)
                End If
                s = s & CallByName(objItem, Bf_Encrypted_Data(2744243383), CallType.Get).ToString

            Next

            Return s

        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' DriveInfo.Name includes the trailing backslash, so "c:\" matches "C:\" but "C:" does not. If
    ''' no ready drive matches, the result is never assigned and Nothing is returned. On an
    ''' exception the Integer 0 is converted to the string "0".
    ''' </summary>
    Public Function GetDriveFreeSize(DriveName As String, ShowSize As ShowDiscSize) As String
        Dim d As IO.DriveInfo
        Try

            Dim ds As IO.DriveInfo() = IO.DriveInfo.GetDrives() ' Get each drive on the system.
            Dim FreeSize As Long = 0
            For Each d_ As IO.DriveInfo In ds
                d = d_
                ' Drives that are not ready, such as an empty optical drive, are skipped, because
                ' reading their free space would throw.
                If d.IsReady = True AndAlso UCase(d.Name) = UCase(DriveName) Then
                    FreeSize = d.AvailableFreeSpace
                    Select Case ShowSize
                        Case ShowDiscSize.ConvertedSize
                            GetDriveFreeSize = MediaTools.RoundObjectSize(MediaTools.BytesConvert(FreeSize.ToString))
                        Case ShowDiscSize.ByteSize
                            GetDriveFreeSize = FreeSize.ToString
                    End Select
                End If
            Next
        Catch
            GetDriveFreeSize = 0

        End Try
    End Function

    ''' <summary>
    ''' Splits the data on a separator and picks the items that contain the upper-cased TagName plus
    ''' a marker, then strips the name and a prefix value from that item. Only TagName is
    ''' upper-cased, so names in the data must already be upper case. When several items match, the
    ''' last one wins, and a blank result falls back to DefaultValue.
    ''' </summary>
    Private Function GetTag(TagsListData As String, TagName As String, Optional ByVal DefaultValue As String = "-1") As String
        Dim item As String
        GetTag = DefaultValue
        Try
            Dim itemArr() As String = Split(TagsListData, Bf_Encrypted_Data(202904553))

            For itemArrCount As Integer = 0 To itemArr.Length - 1
                item = itemArr(itemArrCount)

                If item.Contains(UCase(TagName) & Bf_Encrypted_Data(4044755351)) Then

                    GetTag = item.Replace(UCase(TagName) & Bf_Encrypted_Data(3297362278), "")

                End If

            Next
        Catch
            GetTag = Trim(DefaultValue)
        End Try

        If Trim(GetTag) = "" Then
            GetTag = DefaultValue
        End If
    End Function

    ''' <summary>
    ''' ResourceManager.GetObject returns Object, which is converted to a byte array here. A missing
    ''' or non-binary resource throws. The caller then sees a message box, gets an ErrorMsg log
    ''' entry and receives False.
    ''' </summary>
    Public Function CopyFromRecources(ResFileName As String, DestPath As String) As Boolean
        Try

            IO.File.WriteAllBytes(DestPath, My.Resources.ResourceManager.GetObject(ResFileName))

            CopyFromRecources = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)

            LogsForm_Add(ex.Message & Bf_Encrypted_Data(856195020) & ResFileName & Bf_Encrypted_Data(3606336968) & DestPath & Bf_Encrypted_Data(3023535417), LogsSection.ErrorMsg)


            CopyFromRecources = False
        End Try
    End Function
    ''' <summary>
    ''' ASCII writes one byte per character, replacing non-ASCII characters with '?', while UTF-8
    ''' uses two to four bytes for them. The counts therefore differ only when non-ASCII text is
    ''' present: "C:\Temp" gives 7 and 7 (False), "C:\Tëmp" gives 7 and 8 (True).
    ''' </summary>
    Public Function IsUnicode(input As String) As Boolean

        Dim asciiBytesCount As Integer = Encoding.ASCII.GetByteCount(input)

        Dim unicodBytesCount As Integer = Encoding.UTF8.GetByteCount(input)

        Return (asciiBytesCount <> unicodBytesCount)

    End Function

    Public Function LCaseTxt(InputStr As String) As String
        Try

            ' Uses a fixed culture instead of the current one, so case mapping does not change
            ' with the user's locale; if the culture cannot be created, the input comes back
            ' unchanged.
            Dim cultureInfo As System.Globalization.CultureInfo = New System.Globalization.CultureInfo(Bf_Encrypted_Data(1504134549))
            Dim textInfo As System.Globalization.TextInfo = cultureInfo.TextInfo
            LCaseTxt = textInfo.ToLower(InputStr)
        Catch ex As Exception
            LCaseTxt = InputStr
        End Try
    End Function

    Public Function UCaseTxt(InputStr As String) As String
        Try

            ' Same fixed culture as LCaseTxt, so the two functions stay consistent with each
            ' other.
            Dim cultureInfo As System.Globalization.CultureInfo = New System.Globalization.CultureInfo(Bf_Encrypted_Data(1504134549))
            Dim textInfo As System.Globalization.TextInfo = cultureInfo.TextInfo
            UCaseTxt = textInfo.ToUpper(InputStr)
        Catch ex As Exception
            UCaseTxt = InputStr
        End Try
    End Function

    ''' <summary>
    ''' Returns the cached TempFolder while it is set and still exists. Otherwise it creates a
    ''' hidden parent folder, named from settings, under the system temp path. Inside that it makes
    ''' a fresh hidden subfolder with a random 20-character lower-case name and caches it.
    ''' </summary>
    Public Function Create_TempFolder() As String
        Dim CheckTempDirForUnicodeCharts As String = IO.Path.GetTempPath
        ' A temp path with non-ASCII characters is swapped for the system drive root, for example
        ' "C:\", so later paths stay ASCII-only.
        If IsUnicode(CheckTempDirForUnicodeCharts) = True Then
            CheckTempDirForUnicodeCharts = System.IO.Path.GetPathRoot(System.Environment.SystemDirectory)
        End If
        Try
            If TempFolder = "" Or My.Computer.FileSystem.DirectoryExists(TempFolder) = False Then
                TempFolder = IO.Path.Combine(CheckTempDirForUnicodeCharts, My.Settings.TempFolder) 'You can change the temp folder name and the temp path from here
                If My.Computer.FileSystem.DirectoryExists(TempFolder) = False Then
                    IO.Directory.CreateDirectory(TempFolder).Attributes = IO.FileAttributes.Hidden Or IO.FileAttributes.Directory
                End If
                ' Every rebuild makes a new random subfolder, so files in a deleted earlier folder
                ' are never found again.
                TempFolder = IO.Path.Combine(TempFolder, LCase(MediaTools.MakeRandomeName(20)))
                IO.Directory.CreateDirectory(TempFolder).Attributes = IO.FileAttributes.Hidden Or IO.FileAttributes.Directory
                Create_TempFolder = TempFolder
            Else
                Create_TempFolder = TempFolder
            End If
        Catch ex As Exception
            LogsForm_Add(ex.Message & Bf_Encrypted_Data(601565853), LogsSection.ErrorMsg)
            ' On failure the base directory itself becomes TempFolder, so working files share that
            ' directory instead of getting a private subfolder.
            TempFolder = CheckTempDirForUnicodeCharts

            Create_TempFolder = TempFolder
        End Try

    End Function
End Module
