Option Strict On
Option Explicit On


'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Class GlobalString

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(Module1.bg(Of String)(742406763UI), GetType(GlobalString).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    Friend Shared ReadOnly Property AppNonActivated() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(3846978739UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property CheckUpdate_CheckForUpdates() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(3360841875UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property CheckUpdate_ThereIsANewVersionOfAudioStartPanelAvailable() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(3833194247UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property CheckUpdate_WouldYouLikeToDownloadItNow() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(308507310UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property CheckUpdate_YourSoftwareIsUpToDate() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(2069152605UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmAbout_FrmAbout_Load_Version() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(1327622979UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmAbout_Load_2018EvlaRixIncAllRightsReserved() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(1698387792UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmActivate_ActivateApp_Finish() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(1608844742UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_Activation() As String
        Get
            Return ResourceManager.GetString(Module1.bc(Of String)(1106533861UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_ActivationCompletedSuccessfully() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(4185009047UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_BuyNow() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(3276798276UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_Cancel() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(3873271261UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_PleaseEnterYourActivationCode() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(1509271969UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmActivate_FrmActivateKey_Load_ThankYouForChoosingAEvlaRixApplication() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(533022545UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmAudioRecorder_frmAudioRecorder_Activated_RecordAudio() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(4136719003UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmBurnAudioCD_frmBurnAudioCD_Activated_BurnAudioCD() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(4080428062UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmCDRipper_frmCDRipper_Activated_RipAudioCD() As String
        Get
            Return ResourceManager.GetString(Module1.bc(Of String)(3909940276UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmDownload_StartDownload_YouNeedToBeConnectedToTheInternet() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(1040147924UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmDVDSelectMenu_frmDVDSelectMenu_Load_OK() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(933716119UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmFeedback_Button_Send_Click_ThankYouForTakingTheTimeToSendUsFeedback() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(1366637508UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmFeedback_FrmFeedback_Load_EmailAddressOptional() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(1834881562UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmFeedback_FrmFeedback_Load_Feedback() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(2358138916UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmFeedback_FrmFeedback_Load_Send() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(2321356088UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmFeedback_FrmFeedback_Load_TellUsWhatYouDidnTLikeOrWhatWentWrong() As String
        Get
            Return ResourceManager.GetString(Module1.bc(Of String)(2540464482UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmFeedback_FrmFeedback_Load_TellUsWhatYouLiked() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(1891671903UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmFeedback_FrmFeedback_Load_WeAppreciateYourFeedback() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(3284069329UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Activated_AudioConverterPro() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(3227778388UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Activated_ConvertAudio() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(3243512308UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Activated_DownloadAudio() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(604093154UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Activated_ExtractAudio() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(1306436881UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Load_About() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(1446928076UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Load_Activate() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(935672068UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Load_CheckForUpdates() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(1854096833UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Load_ContactSupport() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(2028515951UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Load_Facebook() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(3960003498UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Load_Feedback() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(308935015UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Load_GetMoreEvlaRixSoftware() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(3649056771UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Load_GooglePlus() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(261870991UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Load_Help() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(1096933170UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Load_Twitter() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(4172314125UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_frmMain_Load_WwwEvlarixCom() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(3005646722UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_RunApp_SomeFilesAreMissingPleaseReinstallProgram() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(1236258972UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmMain_SetFormCtrlText_WhereWouldYouLikeToStart() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(2916268063UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property frmNewOffer_frmNewOffer_Load_TrialReminder() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(1788785937UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_AutomaticallyCheckForUpdates() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(2059601628UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_AutomaticallySendErrorInfoToEvlaRix() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(4129287430UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_Default() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(3958556282UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_Languages() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(1969819205UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_Preferences() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(218814117UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FrmPreferences_FrmPreferences_Load_Settings() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(976191357UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property RoundObjectSize_Bytes() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(1419036703UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property RoundObjectSize_GB() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(3721938373UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property RoundObjectSize_KB() As String
        Get
            Return ResourceManager.GetString(Module1.bg(Of String)(3212630580UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property RoundObjectSize_MB() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(1870485805UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property RoundObjectSize_PB() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(1384584183UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property RoundObjectSize_TB() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(3148625825UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property SplashScreen_SplashScreen_Load_Copyright() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(415346079UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property UserActivate_Attention() As String
        Get
            Return ResourceManager.GetString(Module1.bc(Of String)(3960745969UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property UserActivate_DoYouWantToContactEvlaRixSupportTeamForFurtherAssistance() As String
        Get
            Return ResourceManager.GetString(Module1.bf(Of String)(822324021UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property UserActivate_TheActivationKeyIsIncorrect() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(2644868499UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property UserActivate_YouNeedToBeConnectedToTheInternetToActivateYourKey() As String
        Get
            Return ResourceManager.GetString(Module1.bc(Of String)(1154811888UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property UserActivate_YourActivationKeyHasBeenDisabledDueToSecurityReasonsSomeoneMightHaveAttemptedToUseTheSameActivationKey() As String
        Get
            Return ResourceManager.GetString(Module1.bd(Of String)(1690873527UI), resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property UserActivate_YourInternetConnectionIsNotValid() As String
        Get
            Return ResourceManager.GetString(Module1.be(Of String)(1320156146UI), resourceCulture)
        End Get
    End Property
End Class
