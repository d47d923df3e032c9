' Prepares the main form when it loads: it applies culture and caption, builds the file list over
' its panel and routes its row events to this form's handlers, then creates the converter. It then
' records the OS interface language and picks a UI culture from a stored registry value, applying
' it to the current thread before building the media data dictionary, wiring converter events and
' setting control text. Any exception in these steps is logged to the error section instead of
' being raised, so the steps after the failing one do not run. Each resize of the form is handed
' to PortSize.
Imports System.Globalization
Imports System.Threading
Imports System.ComponentModel
Imports System.Environment
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO
Imports System.Linq.Expressions
Imports System.Management

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try

            SetCulture(True)
            SetCaption(True)

            MainModule.FileList = New FileListControl(Panel_FileListMain)
            AddHandler MainModule.FileList.FileImage_Click, AddressOf FileList_Image_Click
            AddHandler MainModule.FileList.FileInfo_Click, AddressOf FileList_Info_Click
            AddHandler MainModule.FileList.FileEdit_Click, AddressOf FileList_Edit_Click
            AddHandler MainModule.FileList.FileRow_Changed, AddressOf FileList_Row_Changed
            AddHandler MainModule.FileList.FileInfo_ShowRenameBox, AddressOf FileList_ShowRenameBox
            AddHandler MainModule.FileList.FileRow_Click, AddressOf FileList_Row_Click
            AddHandler MainModule.FileList.FileRow_Audio_SelectedIndexChanged, AddressOf FileList_Row_Audio_SelectedIndexChanged

            'Set Converter object
            Converter = New ConverterControl()

            'Store OS language
            MainModule.Original_OS_Language = My.Application.UICulture.TwoLetterISOLanguageName
            ' Count -1 with a binary compare turns every " | " in the display name into a single
            ' space.
            MainModule.Original_OS_LanguageName = Replace(My.Application.UICulture.DisplayName, " | ", " ", 1, -1, CompareMethod.Binary)

            'Load default language
            '---------------------
            Dim CultureToLoad As String = "en"
            ' A missing Language value comes back as the empty default, which matches no case
            ' below, so the culture stays "en".
            Dim RegistryPath As String = My.Computer.Registry.GetValue(My.Settings.RegistryPath, "Language", "")
            ' For example, a stored "fr-FR" splits into "fr" and "FR", and element 0 lowercased
            ' gives "fr".
            Dim LanguageToLoad As String = LCase(Split(RegistryPath, "-")(0)) ' Preferences write "fr-FR", this reads "fr"
            ' Any language not listed here leaves CultureToLoad at its "en" default.
            Select Case LanguageToLoad

                Case "en" 'English
                    CultureToLoad = "en"
                Case "fr" 'French
                    CultureToLoad = "fr"
                Case "id" 'Indonesian
                    CultureToLoad = "id"
                Case "it" 'Italian
                    CultureToLoad = "it"
                Case "ja" 'Japanese
                    CultureToLoad = "ja"
                Case "es" 'Spanish
                    CultureToLoad = "es"
                Case "sv" 'Swedish
                    CultureToLoad = "sv"
                Case "vi" 'Vietnamese
                    CultureToLoad = "vi"
                Case "lang09"
                    CultureToLoad = "lang09"
                Case "lang10"
                    CultureToLoad = "lang10"
                Case "lang11"
                    CultureToLoad = "lang11"
                Case "lang12"
                    CultureToLoad = "lang12"
                Case "lang13"
                    CultureToLoad = "lang13"

            End Select

            ' Formatting culture and resource culture are both set, and this happens before
            ' SetFormCtrlText runs below.
            Thread.CurrentThread.CurrentCulture = New CultureInfo(CultureToLoad)
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(CultureToLoad)
            MediaTools.Setup_DataDictionary()

            AddHandler Converter.Converter_Progress, AddressOf Converter_ProgressChanged
            AddHandler Converter.Converter_Completed, AddressOf Converter_Completed
            AddHandler Converter.Converter_Log, AddressOf Converter_Log

            TrainingMotion = New TrainingMotionImage(PictureBox_Training1, TrainingMotionImage.DirectionType.DownUp, 10, 6000, 40)

            SetFormCtrlText()

        Catch ex As Exception

            ' The method name is appended so the log shows where the failure came from.
            LogsForm_Add(ex.ToString & " (FrmMain_Load)", LogsSection.ErrorMsg)

        End Try
    End Sub

    Private Sub FrmMain_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        PortSize()

    End Sub

End Class
