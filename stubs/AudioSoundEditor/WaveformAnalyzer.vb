' Stand-in for the outside AudioSoundEditor component: the waveform display (AudioSoundEditor.DisplayWaveformAnalyzer).
Namespace AudioSoundEditor

    ''' <summary>
    ''' Waveform display of one editor: keeps its settings and the selection (in ms) and places the
    ''' editor control, which draws the whole sound with these settings.
    ''' </summary>
    Public Class WaveformAnalyzer
        Private ReadOnly m_Owner As AudioSoundEditor
        Private m_General As WANALYZER_GENERAL_SETTINGS
        Private m_Scrollbars As WANALYZER_SCROLLBARS_SETTINGS
        Private m_Wave As WANALYZER_WAVEFORM_SETTINGS
        Private m_Rulers As WANALYZER_RULERS_SETTINGS
        Private m_RulersFont As Font
        Private m_SelAvailable As Boolean
        Private m_SelBegin As Integer
        Private m_SelEnd As Integer

        Friend ReadOnly Property General As WANALYZER_GENERAL_SETTINGS
            Get
                Return m_General
            End Get
        End Property

        Friend ReadOnly Property Wave As WANALYZER_WAVEFORM_SETTINGS
            Get
                Return m_Wave
            End Get
        End Property

        Friend ReadOnly Property Rulers As WANALYZER_RULERS_SETTINGS
            Get
                Return m_Rulers
            End Get
        End Property

        Friend ReadOnly Property RightRuler As Integer
            Get
                Return If(m_Rulers.bVisibleRight, m_Rulers.nVertRulerWidthInPix, 0)
            End Get
        End Property

        Friend ReadOnly Property BottomRuler As Integer
            Get
                Return If(m_Rulers.bVisibleBottom, m_Rulers.nBottomRulerHeightInPix, 0)
            End Get
        End Property

        Friend Sub New(owner As AudioSoundEditor)
            m_Owner = owner
        End Sub

        ''' <summary>Places the editor control at these bounds inside its parent window.</summary>
        Public Sub Create(hWndParent As IntPtr, nLeft As Integer, nTop As Integer, nWidth As Integer, nHeight As Integer)
            ' hWndParent is ignored here: the stub only moves and resizes its owning editor
            ' control, whereas the real component creates the analyzer window inside the parent
            ' window given by that handle.
            m_Owner.SetBounds(nLeft, nTop, nWidth, nHeight)
        End Sub

        Public Sub Move(nLeft As Integer, nTop As Integer, nWidth As Integer, nHeight As Integer)
            m_Owner.SetBounds(nLeft, nTop, nWidth, nHeight)
        End Sub

        Public Sub Refresh()
            m_Owner.Invalidate()
        End Sub

        Public Sub EnableScrollbarsDuringPlayback(bEnable As Boolean)
        End Sub

        Public Sub SettingsGeneralGet(ByRef settings As WANALYZER_GENERAL_SETTINGS)
            settings = m_General
        End Sub

        Public Sub SettingsGeneralSet(settings As WANALYZER_GENERAL_SETTINGS)
            m_General = settings
        End Sub

        Public Sub SettingsScrollbarsGet(ByRef settings As WANALYZER_SCROLLBARS_SETTINGS)
            settings = m_Scrollbars
        End Sub

        Public Sub SettingsScrollbarsSet(settings As WANALYZER_SCROLLBARS_SETTINGS)
            m_Scrollbars = settings
        End Sub

        Public Sub SettingsWaveGet(ByRef settings As WANALYZER_WAVEFORM_SETTINGS)
            settings = m_Wave
        End Sub

        Public Sub SettingsWaveSet(settings As WANALYZER_WAVEFORM_SETTINGS)
            m_Wave = settings
        End Sub

        Public Sub SettingsRulersGet(ByRef settings As WANALYZER_RULERS_SETTINGS, ByRef fontText As Font)
            settings = m_Rulers
            fontText = m_RulersFont
        End Sub

        Public Sub SettingsRulersSet(settings As WANALYZER_RULERS_SETTINGS, fontText As Font)
            m_Rulers = settings
            m_RulersFont = fontText
        End Sub

        Public Sub GetSelectedSection(ByRef bAvailable As Boolean, ByRef nBeginMs As Integer, ByRef nEndMs As Integer)
            bAvailable = m_SelAvailable
            nBeginMs = m_SelBegin
            nEndMs = m_SelEnd
        End Sub

        Public Sub Selection_GetSelectedEdges(ByRef bAvailable As Boolean, ByRef nBeginMs As Integer, ByRef nEndMs As Integer)
            GetSelectedSection(bAvailable, nBeginMs, nEndMs)
        End Sub

        ''' <summary>An end of -1 means the end of the sound; (True, 0, -1) selects all.</summary>
        Public Sub SetSelectedSection(bAvailable As Boolean, nBeginMs As Integer, nEndMs As Integer)
            m_SelAvailable = bAvailable
            m_SelBegin = nBeginMs
            m_SelEnd = If(nEndMs < 0, m_Owner.Wave_Length, nEndMs)
            m_Owner.Invalidate()
            m_Owner.RaiseSelectionChange(m_SelAvailable, m_SelBegin, m_SelEnd)
        End Sub

        ''' <summary>The whole sound is always in view.</summary>
        Public Sub GetViewRange(ByRef nBeginMs As Integer, ByRef nEndMs As Integer)
            nBeginMs = 0
            nEndMs = m_Owner.Wave_Length
        End Sub

        Public Sub GetViewTime(ByRef nBeginMs As Integer, ByRef nEndMs As Integer)
            GetViewRange(nBeginMs, nEndMs)
        End Sub

        Public Sub SetViewTime(nDurationMs As Integer, nChannels As Integer)
        End Sub

        Public Sub ViewFit(bRefresh As Boolean, nValue1 As Integer, nValue2 As Integer)
            If bRefresh Then Refresh()
        End Sub
    End Class

End Namespace
