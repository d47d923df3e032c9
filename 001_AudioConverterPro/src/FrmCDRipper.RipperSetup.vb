' Sets up the CD ripping form. On load it records the starting OS culture, maps a language value
' read from the registry to a culture name, hosts the recorder control and wires its CD player,
' CDDB and ripping events, then applies the culture before loading control texts. SetupRipper
' initialises the recorder, fills the drive selector, reads the selected drive's disc status,
' loads the track list and starts the CD player, or disables the ripping panels when no drive
' exists. The Help button drops the Help menu below itself, and HelpMenu_Click dispatches each
' choice by a property read from the clicked item.
#Region "Imports"

Imports System.Globalization
Imports System.Threading

#End Region

Partial Public Class FrmCDRipper
    Inherits Form

#Region "Declarations"

#End Region

#Region "Forms"

#Region "Constructor"

    Private Sub FrmCDRipper_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load 'Do stuff on form loading

        Try

            ' Both Original_OS values are captured before the thread culture is replaced below, so
            ' they keep the culture the application started with.
            Original_OS_Language = My.Application.Culture.Parent.Name

            Original_OS_LanguageName = Replace(My.Application.Culture.DisplayName, Module1.be(Of String)(2486394406), Module1.be(Of String)(2050157688))

            'read the language chosen by the user
            Dim get_language As String = CStr(My.Computer.Registry.GetValue(My.Settings.RegistryPath, Module1.bf(Of String)(358747767), ""))

            ' Each case turns a stored language value into the culture name given to CultureInfo.
            ' Some cases keep the stored value and others map it to a different string. A value
            ' matching no case takes the Case Else default.
            Dim set_language As String

            Select Case get_language

                Case Module1.bf(Of String)(2362475226)

                    set_language = Module1.bf(Of String)(2362475226)

                Case Module1.bf(Of String)(644861326)

                    set_language = Module1.bf(Of String)(644861326)

                Case Module1.bi(Of String)(3517719196)

                    set_language = Module1.bf(Of String)(2076827940)

                Case Module1.bi(Of String)(2764545730)

                    set_language = Module1.bh(Of String)(2120092181)

                Case Module1.bh(Of String)(4113322333)

                    set_language = Module1.bf(Of String)(2935634890)

                Case Module1.bh(Of String)(1811585189)

                    set_language = Module1.bg(Of String)(2097576273)

                Case Module1.be(Of String)(3214178106)

                    set_language = Module1.bi(Of String)(601056832)

                Case Module1.bi(Of String)(4206871662)

                    set_language = Module1.bg(Of String)(2777985501)

                Case Module1.bi(Of String)(3485708696)

                    set_language = Module1.bf(Of String)(3221282176)

                Case Module1.bf(Of String)(1790248108)

                    set_language = Module1.bf(Of String)(1790248108)

                Case Module1.bg(Of String)(3024610655)

                    set_language = Module1.be(Of String)(4110766498)

                Case Module1.bg(Of String)(4291849651)

                    set_language = Module1.be(Of String)(1633090942)

                Case Module1.bg(Of String)(3364815269)

                    set_language = Module1.bi(Of String)(1322219798)

                Case Else

                    set_language = Module1.bf(Of String)(1504134549)

            End Select

            ' Adding the recorder to Controls makes it a child of the form, so it is disposed
            ' together with the form.
            Controls.Add(AudioSoundRecorder1)

            ' The ten handlers cover player status, CDDB server lists and album data, cover
            ' pictures, ripping start and stop, and the overall, extract, normalize and encode
            ' percentages.
            AddHandler AudioSoundRecorder1.CdPlayerStatusChanged, AddressOf AudioSoundRecorder1_CdPlayerStatusChanged
            AddHandler AudioSoundRecorder1.CddbServersListAvailable, AddressOf AudioSoundRecorder1_CddbServersListAvailable
            AddHandler AudioSoundRecorder1.CddbAlbumInfoAvailable, AddressOf AudioSoundRecorder1_CddbAlbumInfoAvailable
            AddHandler AudioSoundRecorder1.CdCoverPictureFileAvailableEx, AddressOf AudioSoundRecorder1_CdCoverPictureFileAvailableEx
            AddHandler AudioSoundRecorder1.CdRippingPercentage, AddressOf AudioSoundRecorder1_CdRippingPercentage
            AddHandler AudioSoundRecorder1.CdRippingTrackExtractPercentage, AddressOf AudioSoundRecorder1_CdRippingTrackExtractPercentage
            AddHandler AudioSoundRecorder1.CdRippingNormalizePercentage, AddressOf AudioSoundRecorder1_CdRippingNormalizePercentage
            AddHandler AudioSoundRecorder1.CdRippingEncodePercentage, AddressOf AudioSoundRecorder1_CdRippingEncodePercentage
            AddHandler AudioSoundRecorder1.CdRippingStarted, AddressOf AudioSoundRecorder1_CdRippingStarted
            AddHandler AudioSoundRecorder1.CdRippingStopped, AddressOf AudioSoundRecorder1_CdRippingStopped

            ' The UI culture and the formatting culture are both set before SetFormCtrlText so the
            ' control texts load in the chosen language. If CultureInfo rejects the name, the
            ' Catch only logs it; the recorder is already added and its events wired.
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(set_language)
            Thread.CurrentThread.CurrentCulture = New CultureInfo(set_language)

            SetFormCtrlText()

        Catch ex As Exception

            ' If the exception comes before the culture assignments, the thread keeps its current
            ' culture and SetFormCtrlText is skipped.
            LogsForm_Add(Module1.bg(Of String)(3705019883) & ex.Message, LogsSection.ErrorMsg)

        End Try

    End Sub

#End Region

#Region "Lib Fcts"

    ''' <summary>
    ''' Later steps need a valid drive index, so when no drive exists the method returns early with
    ''' the panels disabled instead of reading disc status.
    ''' </summary>
    Private Sub SetupRipper()

        Try

            AudioSoundRecorder1.InitRecordingSystem()

            'list cd drives
            Dim min As Short = AudioSoundRecorder1.CDDrivesNumber

            ' Drive indexes run from 0 to min - 1. With min = 2 the loop adds items for drives 0
            ' and 1, in that order, so a combo index equals the recorder's drive index.
            If min > 0 Then

                Dim m As Short = 0

                Do While m < min

                    ComboBox_CDROM.Items.Add(Module1.bg(Of String)(3175337234) & Trim(AudioSoundRecorder1.GetInputDrive(m)) & Module1.be(Of String)(3533396291))

                    m = m + 1

                Loop

                ' Selecting item 0 guarantees that the status read after the If block gets index 0
                ' rather than -1.
                ComboBox_CDROM.SelectedIndex = 0

                ' min is already above zero, so this branch means exactly one drive, which is
                ' shown as a fixed label instead of a one-entry combo.
                If min <= 1 Then

                    Label_DriveValue.Visible = True

                    ComboBox_CDROM.Visible = False

                    Label_DriveValue.Text = Module1.bi(Of String)(170894053) & Trim(AudioSoundRecorder1.GetInputDrive(0)) & Module1.be(Of String)(3533396291)

                Else

                    Label_DriveValue.Visible = False

                    ComboBox_CDROM.Visible = True

                End If

                AudioSoundRecorder1.CdDriveMonitoring = True

            Else

                MessageBox.Show(My.Resources.GlobalString.frmCDRipper_SetupRipper_NoCDDriveAvailable, "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                'display non-ripper panel
                ShowDiscInfo(DiscInfoType.Disc_Error)

                ' Disabling these panels and the Convert button keeps the user from starting a rip
                ' with no drive.
                Panel_CDInfo.Enabled = False
                Panel_Output.Enabled = False
                Panel_Progress.Enabled = False
                Button_Convert.Enabled = False

                Return

            End If

            ' The combo index is passed straight to the recorder as the drive number, which relies
            ' on the items being added in drive order.
            CD_Status = AudioSoundRecorder1.GetCDStatus(CShort(ComboBox_CDROM.SelectedIndex))

            'get disc info
            FillTracksList()

            'init player
            AudioSoundRecorder1.InitCdPlayer()

        Catch ex As Exception

            ' Any failure from initialisation onward leaves the form showing the disc error view,
            ' and the message is both shown to the user and logged.
            ShowDiscInfo(DiscInfoType.Disc_Error)

            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Hand)

            LogsForm_Add(Module1.bi(Of String)(1534120451) & ex.Message, LogsSection.ErrorMsg)

        End Try

    End Sub

    Private Sub Button_Help_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Button_Help.MouseDown

        Try

            ' Only the left button opens the menu. Point(0, Height) places it at the button's
            ' bottom-left corner.
            If e.Button = MouseButtons.Left Then
                ' Clearing OwnerItem detaches the drop-down from its menu item, so Show positions
                ' it relative to Button_Help.
                HelpToolStripMenuItem.DropDown.OwnerItem = Nothing
                HelpToolStripMenuItem.DropDown.Show(Button_Help, New Point(0, Button_Help.Height))
            End If

        Catch ex As Exception

            LogsForm_Add(Module1.bg(Of String)(2393979797) & ex.Message, LogsSection.ErrorMsg)

        End Try

    End Sub

    Private Sub HelpMenu_Click(ByVal sender As Object, ByVal e As EventArgs)

        Try

            ' The property is read late-bound from whatever control raised the click. A value
            ' matching no case does nothing.
            Select Case CallByName(sender, Module1.bg(Of String)(1816374070), CallType.Get)

                Case Module1.bg(Of String)(940509527)

                    Process.Start(My.Settings.URL_Help)

                Case Module1.be(Of String)(224364717)

                    Process.Start(My.Settings.URL_Support)

                Case Module1.bi(Of String)(3204226747)

                    Process.Start(My.Settings.URL_MoreProduct)

                Case Module1.bi(Of String)(1337298332)

                    Global.AudioConverterPro.Activate.CheckUpdate(True)

                Case Module1.bi(Of String)(680156366)

                    FrmFeedback.ShowDialog()

                Case Module1.bf(Of String)(4088482040)

                    frmAbout.ShowDialog()

            End Select

        Catch ex As Exception

            ' The log line appends a second late-bound property of the sender to the message,
            ' identifying which item failed.
            LogsForm_Add(ex.Message & Module1.bi(Of String)(59784019) & CallByName(sender, Module1.bf(Of String)(2922112973), CallType.Get), LogsSection.ErrorMsg)

        End Try

    End Sub

#End Region

#End Region

End Class
