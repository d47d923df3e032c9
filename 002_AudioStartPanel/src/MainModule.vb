' Shared helpers for the application: collecting error text and optionally reporting it, WMI
' lookups (antivirus, firewall, OS, CPU), drive free space, byte-size formatting with localized
' unit labels, culture-fixed case conversion and tolerance-based pixel recoloring. Error text
' flows through LogsForm_Add, which either shows it in the logs form or buffers it in
' Report_ErrorMsg. SendReport later drains that buffer, checking a downloaded, decrypted settings
' list before building and sending a report. GetDriveFreeSize feeds RoundObjectSize, which rounds
' through BytesConvert. SendReport reads module fields such as Original_OS_Language and
' screen_dpi_size as they stand when it runs.
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Management
Module MainModule

    Public TempFolder As String = ""

    ''' <summary>
    ''' Decides where LogsForm_Add sends text: True writes straight into the FrmLogs text box, False
    ''' buffers it for SendReport.
    ''' </summary>
    Public AdminMode As Boolean = False
    Public wm As Boolean = False
    ''' <summary>
    ''' Buffered error lines. SendReport sends nothing while this is blank after trimming.
    ''' </summary>
    Private Report_ErrorMsg As String = ""
    Public Original_OS_Language As String = ""
    Public Original_OS_LanguageName As String = ""
    Enum LogsSection
        ErrorMsg
    End Enum
    ''' <summary>
    ''' Every exception while appending is swallowed, so logging never throws back into the caller.
    ''' </summary>
    Sub LogsForm_Add(ByVal Text As String, ByVal SectionsName As LogsSection)
        Try
            If AdminMode = True Then
                FrmLogs.TextBox_ErrorMsg.Text += Text + vbNewLine
            Else
                Report_ErrorMsg += Text + vbNewLine
            End If
        Catch
        End Try
    End Sub
    Public Sub SendReport()
        Try
            ' Nothing is sent without an internet connection or without buffered error text.
            If Activate.CheckInternetConnection() = False Or Trim(Report_ErrorMsg) = "" Then Exit Sub
            ' The main form is hidden before the network work starts and is not shown again here.
            FrmMain.Hide()

            ' This sets TLS 1.2 process-wide through ServicePointManager, so it also applies to
            ' later connections.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

            Dim message As String = (New WebClient()).DownloadString(My.Settings.SendEmailSettingLink)
            ' The first 20 characters of the download go to GetDecryptedString as its second
            ' argument and the rest as its first. A response shorter than 20 characters makes
            ' Right throw, and the outer Catch silently skips the report.
            message = Activate.GetDecryptedString(Right(message, Len(message) - 20), Left(message, 20))

            Dim x As Integer = 0
            Dim TagLine As String = ""
            Dim DialogMsg_report As Boolean = False
            Do
                TagLine = ""
                TagLine = GetTag(message, "Report=" + x.ToString(), "")
                If TagLine = My.Application.Info.ProductName + " " + My.Application.Info.Version.ToString() Then
                    DialogMsg_report = True
                End If
                x += 1
            Loop Until TagLine = ""

            ' Only sends when the current product and version appear in that list.
            If DialogMsg_report = False Then Exit Sub

            ' Field order: product, version, activation flag, activation info, OS
            ' "Caption#Version", original OS language, the Set_Language registry value, primary
            ' screen "WxH", DPI, antivirus names, buffered errors.
            Dim report As String = My.Application.Info.ProductName + vbNewLine + My.Application.Info.Version.ToString() + vbNewLine + Activate.IsAppActivated.ToString() + vbNewLine + Activate.GetActivationInfo() + vbNewLine + GetOSVersion() + vbNewLine + Original_OS_Language + vbNewLine + Trim(My.Computer.Registry.GetValue(My.Settings.RegistryPath, "Set_Language", "")) + vbNewLine + Screen.PrimaryScreen.Bounds.Width.ToString() + "x" + Screen.PrimaryScreen.Bounds.Height.ToString() + vbNewLine + MainModule.screen_dpi_size.ToString + vbNewLine + GetAntivirus() + vbNewLine + Report_ErrorMsg + vbNewLine
            ' Line breaks are stripped before escaping, so the fields are joined without
            ' separators. The escaped text is appended to the value of the EMAIL= line, which
            ' serves as the URL prefix.
            Dim mailaddress As String = GetTag(message, "Email", "") + "" + Uri.EscapeDataString(Replace(report, vbNewLine, ""))

            ' The report is delivered as a GET of that URL and the response is discarded. Any
            ' failure on the way is swallowed.
            Call New System.Net.WebClient().DownloadString(mailaddress)

        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Concatenates the displayName of every AntivirusProduct entry with no separator. Returns
    ''' "None" when there are none or the query fails.
    ''' </summary>
    Public Function GetAntivirus() As String
        Try
            Dim AnitvirusName As String = String.Empty
            Dim Antivirus As System.Management.ManagementObject
            ' Uses root\SecurityCenter when the OS name contains "XP", otherwise
            ' root\SecurityCenter2.
            For Each Antivirus In New ManagementObjectSearcher("root\SecurityCenter" + IIf(My.Computer.Info.OSFullName.Contains("XP"), "", "2").ToString, "SELECT * FROM AntivirusProduct").Get()
                AnitvirusName += Antivirus("displayName").ToString
            Next
            If AnitvirusName <> String.Empty Then
                Return AnitvirusName
            End If
        Catch ex As Exception
            Return "None"
        End Try
        Return "None"
    End Function
    ''' <summary>
    ''' Same pattern as GetAntivirus, but over FirewallProduct entries.
    ''' </summary>
    Public Function GetFirewall() As String
        Try

            Dim FirewallName As String = String.Empty
            Dim Firewall As System.Management.ManagementObject
            For Each Firewall In New ManagementObjectSearcher("root\SecurityCenter" + IIf(My.Computer.Info.OSFullName.Contains("XP"), "", "2").ToString, "SELECT * FROM FirewallProduct").Get()
                FirewallName += Firewall("displayName").ToString

            Next
            If FirewallName <> String.Empty Then
                Return FirewallName
            End If
        Catch ex As Exception
            Return "None"
        End Try

        Return "None"
    End Function
    ''' <summary>
    ''' Returns "Caption#Version", or an empty string if the query fails. With several instances,
    ''' the last one wins.
    ''' </summary>
    Public Function GetOSVersion() As String
        Dim OSVer As String = ""
        Try
            Dim elem As ManagementBaseObject
            With New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
                ' get the objectcollection
                Dim myItems As ManagementObjectCollection = .Get
                ' enumerate the objectcollection, there is only one but hey...
                For Each elem In myItems
                    OSVer = elem("Caption").ToString + "#" + elem("Version").ToString

                Next
            End With

        Catch ex As Exception
        End Try
        Return OSVer
    End Function
    ''' <summary>
    ''' Late-bound WMI query that returns one CurrentClockSpeed per processor, separated by line
    ''' breaks. Returns an empty string on any failure.
    ''' </summary>
    Public Function ProcessorSpeed() As String

        Try
            Dim Sppeed As String = ""
            Dim MI_CurrentSpeed As Object = GetObject("winmgmts:\\.\root\cimv2").ExecQuery("SELECT * FROM Win32_Processor")
            For Each MO_CurrentSpeed As Object In MI_CurrentSpeed
                If Sppeed <> "" Then
                    Sppeed += vbNewLine
                End If
                Sppeed += MO_CurrentSpeed.CurrentClockSpeed.ToString
            Next

            Return Sppeed
        Catch
            Return ""
        End Try
    End Function
    Public Enum ShowDiscSize
        ByteSize
        ConvertedSize
    End Enum
    ''' <summary>
    ''' Compares against DriveInfo.Name case-insensitively, so the name must match its full form,
    ''' e.g. "c:\" matches "C:\". A drive that is missing or not ready yields 0 bytes.
    ''' </summary>
    Public Function GetDriveFreeSize(ByVal DriveName As String, ByVal ShowSize As ShowDiscSize) As String
        Try
            Dim Drives() As DriveInfo = DriveInfo.GetDrives()
            Dim x As Long = 0
            Dim d As DriveInfo
            For Each d In Drives
                If UCase(d.Name) = UCase(DriveName) Then
                    If d.IsReady Then
                        x = d.AvailableFreeSpace
                    End If
                End If
            Next
            If ShowSize = ShowDiscSize.ByteSize Then
                Return x.ToString
            Else
                Return RoundObjectSize(x.ToString)
            End If
        Catch
            ' The integer 0 is converted to the string "0".
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Splits on line breaks and looks for lines containing the upper-cased name followed by "=".
    ''' Matching is case-sensitive against that upper-cased key, and the last matching line wins.
    ''' The value is that line with every occurrence of the key removed; a blank result falls back
    ''' to DefaultValue.
    ''' </summary>
    Private Function GetTag(ByVal TagsListData As String, ByVal TagName As String, Optional ByVal DefaultValue As String = "-1") As String

        Dim Value As String = DefaultValue

        Try
            Dim data() As String = Split(TagsListData, vbNewLine)
            Dim x As Integer = 0
            Dim Curteg As String

            Do
                ' The bound check runs before indexing so the final pass exits instead of reading
                ' past the array.
                If Not (x >= data.Length) Then
                    Curteg = data(x)
                End If

                If x >= data.Length Then
                    Exit Do
                ElseIf Curteg.Contains(UCase(TagName) + "=") Then
                    Value = Curteg.Replace(UCase(TagName) + "=", "")
                End If

                x += 1
            Loop
        Catch ex As Exception
            Value = Trim(DefaultValue)
        End Try

        ' Blank or whitespace-only values become DefaultValue; the loop body runs once.
        If Trim(Value) = "" Then
            Do
                Value = DefaultValue
                Exit Do
            Loop
        End If

        Return Value

    End Function
    ''' <summary>
    ''' Writes the named resource's bytes to DestPath. On failure it shows a message box and logs
    ''' the resource name and path before returning False.
    ''' </summary>
    Public Function CopyFromRecources(ByVal ResFileName As String, ByVal DestPath As String) As Boolean
        Try
            Dim bin As Object = My.Resources.ResourceManager.GetObject(ResFileName)
            File.WriteAllBytes(DestPath, bin)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            LogsForm_Add(ex.Message + " (Function ""CopyFromRecources"": """ + ResFileName + """ """ + DestPath + """)", LogsSection.ErrorMsg)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' ASCII counts one byte per character, while UTF-8 needs two to four for non-ASCII characters.
    ''' For example, "abc" gives 3 and 3 (False), while "é" gives 1 and 2 (True).
    ''' </summary>
    Public Function IsUnicode(ByVal input As String) As Boolean
        Dim asciiBytesCount As Integer = Encoding.ASCII.GetByteCount(input)
        Dim unicodBytesCount As Integer = Encoding.UTF8.GetByteCount(input)
        Return asciiBytesCount <> unicodBytesCount
    End Function
    Public Function LCaseTxt(ByVal InputStr As String) As String

        Try
            ' Always uses the ru-RU casing rules regardless of the current culture, and returns
            ' the input unchanged if that fails.
            Dim myTI As TextInfo = New CultureInfo("ru-RU").TextInfo
            Return myTI.ToLower(InputStr)
        Catch ex As Exception
            Return InputStr
        End Try
    End Function
    Public Function UCaseTxt(ByVal InputStr As String) As String

        Try
            Dim myTI As TextInfo = New CultureInfo("ru-RU").TextInfo
            Return myTI.ToUpper(InputStr)
        Catch ex As Exception
            Return InputStr
        End Try
    End Function
    ''' <summary>
    ''' Val reads only up to the first comma, so turning "." into "," drops any fraction: 1.75
    ''' becomes "1,75", which Val reads as 1. N0 then formats it with the current culture's group
    ''' separator and no decimals.
    ''' </summary>
    Public Function BytesConvert(ByVal value As String) As String
        Try
            If value.Contains(".") Then
                value = Replace(value, ".", ",")
            End If
            Return Val(value).ToString("N0")
        Catch ex As Exception
            LogsForm_Add(ex.Message + " (Function ""BytesConvert"": """ + value.ToString + """)", LogsSection.ErrorMsg)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Picks the unit from 1024-based thresholds, divides, truncates through BytesConvert and
    ''' appends the localized label. For example, 1536 bytes gives 1536/1024 = 1.5, which becomes
    ''' "1" plus the KB label.
    ''' </summary>
    Public Function RoundObjectSize(ByVal ObjectSize As String) As String
        Dim ImpulsSize As Integer = 1
        Dim KB_Size As Integer = 1024
        Dim MB_Size As Integer = 1048576
        Dim GB_Size As Integer = 1073741824
        Dim TB_Size As Long = 1099511627776
        Dim PB_Size As Long = 1125899906842624
        Try
            Dim NbrSize As Double = Val(ObjectSize)


            ' Negative values, and values at or above PB_Size, fall through every branch and come
            ' back as the unchanged input string.
            If NbrSize >= 0 Then
                If NbrSize <= KB_Size - 1 Then
                    If Val(BytesConvert(CDec(ObjectSize) / ImpulsSize)) < 1000 Then
                        ' In the bytes branch the label is appended directly, without the space
                        ' used for the other units.
                        ObjectSize = CStr(Val(ObjectSize) / 1) + GlobalString.RoundObjectSize_Bytes
                    Else
                        ObjectSize = "1 " + GlobalString.RoundObjectSize_KB
                    End If
                ElseIf NbrSize >= KB_Size Then
                    If NbrSize <= MB_Size - 1 Then
                        If Val(BytesConvert(CDec(ObjectSize) / KB_Size)) >= 1000 Then
                            ObjectSize = "1 " + GlobalString.RoundObjectSize_MB
                        Else
                            ObjectSize = BytesConvert(CDec(ObjectSize) / KB_Size) + " " + GlobalString.RoundObjectSize_KB
                        End If
                    ElseIf NbrSize >= MB_Size Then
                        If NbrSize <= GB_Size - 1 Then
                            If Val(BytesConvert(CDec(ObjectSize) / MB_Size)) < 1000 Then
                                ObjectSize = BytesConvert(CDec(ObjectSize) / MB_Size) + " " + GlobalString.RoundObjectSize_MB
                            Else
                                ObjectSize = "1 " + GlobalString.RoundObjectSize_GB
                            End If
                        ElseIf NbrSize >= GB_Size Then
                            If NbrSize <= TB_Size - 1 Then
                                If Val(BytesConvert(CDec(ObjectSize) / GB_Size)) < 1000 Then
                                    ObjectSize = BytesConvert(CDec(ObjectSize) / GB_Size) + " " + GlobalString.RoundObjectSize_GB
                                Else
                                    ObjectSize = "1 " + GlobalString.RoundObjectSize_TB
                                End If
                            ElseIf NbrSize >= TB_Size Then
                                If NbrSize <= PB_Size - 1 Then
                                    If Val(BytesConvert(CDec(ObjectSize) / TB_Size)) >= 1000 Then
                                        ObjectSize = "1 " + GlobalString.RoundObjectSize_PB
                                    Else
                                        ObjectSize = BytesConvert(CDec(ObjectSize) / TB_Size) + " " + GlobalString.RoundObjectSize_TB
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            Return ObjectSize
        Catch ex As Exception
            LogsForm_Add(ex.Message + " (Function ""RoundObjectSize"": """ + ObjectSize.ToString + """)", LogsSection.ErrorMsg)
            Return ObjectSize
        End Try

    End Function

    ''' <summary>
    ''' Default DPI of 96; SendReport includes whatever value this holds.
    ''' </summary>
    Public screen_dpi_size As Integer = 96
    ''' <summary>
    ''' Recolors a copy of the image: a pixel matches when each of its R, G and B lies within
    ''' ±Tolerance of ColorOld, clamped to 0–255. For example, (200,100,50) with tolerance 10
    ''' matches R 190–210, G 90–110 and B 40–60. Matching pixels keep their alpha; on any error the
    ''' original image is returned.
    ''' </summary>
    Public Function ReplaceImageColor(ByVal Image As Image, ByVal ColorOld As Color, ByVal ColorNew As Color, ByVal Tolerance As Integer) As Image
        Dim rmin As Integer, rmax As Integer
        Dim gmin As Integer, gmax As Integer
        Dim bmin As Integer, bmax As Integer
        Dim bm As Bitmap
        Dim pixel As Color
        Try
            ' Cloning leaves the caller's image untouched. The cast to Bitmap throws for
            ' non-bitmap images, which the Catch turns into returning the original.
            bm = CType(Image.Clone, Bitmap)
            rmin = Math.Max(ColorOld.R - Tolerance, 0)
            gmin = Math.Max(ColorOld.G - Tolerance, 0)
            bmin = Math.Max(ColorOld.B - Tolerance, 0)
            rmax = Math.Min(ColorOld.R + Tolerance, 255)
            gmax = Math.Min(ColorOld.G + Tolerance, 255)
            bmax = Math.Min(ColorOld.B + Tolerance, 255)

            For iX As Integer = 0 To bm.Width - 1
                For iY As Integer = 0 To bm.Height - 1
                    pixel = bm.GetPixel(iX, iY)
                    If pixel.R >= rmin Then
                        If pixel.R <= rmax Then
                            If pixel.G >= gmin Then
                                If pixel.G <= gmax Then
                                    If pixel.B >= bmin Then
                                        If pixel.B <= bmax Then
                                            bm.SetPixel(iX, iY, Color.FromArgb(pixel.A, ColorNew.R, ColorNew.G, ColorNew.B))
                                            ' Color equality compares more than ARGB, so only the
                                            ' named Color.Transparent gets alpha 0 here. Any other
                                            ' ColorNew keeps the pixel's original alpha.
                                            If ColorNew = Color.Transparent Then
                                                bm.SetPixel(iX, iY, Color.FromArgb(0, ColorNew.R, ColorNew.G, ColorNew.B))
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            Next
            Return bm
        Catch ex As Exception
            LogsForm_Add(ex.Message + " (Function ""ReplaceImageColor"": """ + ColorOld.ToString + """ """ + ColorNew.ToString + """ """ + Tolerance.ToString + """)", LogsSection.ErrorMsg)
            Return Image
        End Try
    End Function
End Module
