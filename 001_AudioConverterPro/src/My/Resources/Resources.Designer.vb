Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Public Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(Module1.bh(Of String)(CType(979867643,UInteger)), GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property AAC() As String
            Get
                Return ResourceManager.GetString(Module1.be(Of String)(CType(629542794,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property about() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2577839537,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property AC3() As String
            Get
                Return ResourceManager.GetString(Module1.bi(Of String)(CType(3560802345,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property activated() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(965763441,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(1053782747,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property add_dvd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(3916783429,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property add_file() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2198703256,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property add_music() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(767202915,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property add_url() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2484816815,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property add_url_cancel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(1053316474,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property add_url_download() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(1301281947,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property AIFF() As String
            Get
                Return ResourceManager.GetString(Module1.bf(Of String)(CType(3916317156,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property AMR() As String
            Get
                Return ResourceManager.GetString(Module1.be(Of String)(CType(617485316,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Public ReadOnly Property App_icon_Convert_Audio() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(1905388619,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Public ReadOnly Property App_icon_Download_Audio() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2254691536,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Public ReadOnly Property App_icon_Extract_Audio() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(1715588073,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property AppIcon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(4266478986,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property AppIcon2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(1617646026,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property ASF() As String
            Get
                Return ResourceManager.GetString(Module1.bf(Of String)(CType(2471761171,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property AU() As String
            Get
                Return ResourceManager.GetString(Module1.bg(Of String)(CType(621894918,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_aac() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(3989827832,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_ac3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2185181339,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_add_preset() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(1057278281,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_aif() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(140437964,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_amr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(1582763896,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_au() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2986270603,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_extra_stereo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2229338528,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_flac() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(3074602163,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_karaoke() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2184248793,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_m4a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(765569430,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_m4b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(1644493973,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_m4r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(3871174484,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_mka() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1565985913,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_mono() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(956385889,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_mp2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(1865908080,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_mp3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(2175884862,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_ogg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3618210794,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_ra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2473159990,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_recorder_preferences() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(2510661726,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_remove_preset() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(172747367,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_stereo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(1327306935,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_wav() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(3317476256,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property audio_wma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(2190071249,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property burn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(3331500667,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property burn_audio_back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(1899534053,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property burn_audio_disc_error() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(3617614226,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property burn_audio_disc_finished() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(4231510087,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property burn_audio_disc_idle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(2688721395,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property burn_audio_finish() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(2688052862,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property burn_audio_removeall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(4143551494,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property burn_audio_training() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(4066357794,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property burn_disc_rotation() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(3695257298,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property burn_disc_rotation_nolaser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(2807427841,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_fast_forward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(814197689,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_loop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(2309120303,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_next_playhead() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2474092536,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(1122704681,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_play() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(766644217,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_previous_playhead() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(3424441825,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_record() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(222224070,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_rewind() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(392326377,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_spectral() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(661071947,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(3719372254,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_waveform() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3185142328,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_zoom_in() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2756702062,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_zoom_in_amplitude() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2926804369,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_zoom_out() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(4023941058,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_zoom_out_amplitude() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(1617150678,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_zoom_out_full() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(1330570846,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property canvas_zoom_selection() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2475957628,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property cdripper_audiocd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(537075676,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property cdripper_close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(3163547179,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property cdripper_eject() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(921163258,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property cdripper_error() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(738060096,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property cdripper_jewelcase() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3992017379,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property cdripper_listview_bg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1557689518,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property cdripper_notready() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2484723900,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property cdripper_stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(3926108889,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property company_logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(776062102,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property company_logo2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(3066835666,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property completed() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(4211756175,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property dragfilehere() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(1039869704,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_apply_to_all() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(979323515,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_player_backward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(290171049,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_player_backward_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(1011334015,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_player_forward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(4148496478,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_player_forward_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(909422381,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_player_pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2127462673,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_player_play() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(2095000162,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_player_vol_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(1572444481,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_player_vol_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(4267127824,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_tab_audio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(1775590134,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_tab_trim() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(998379628,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property edit_trim() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(280667520,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property filelist_removeall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(1585789588,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property filelist_renameall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1932007358,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property filelist_setting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2859041740,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property FLAC() As String
            Get
                Return ResourceManager.GetString(Module1.bf(Of String)(CType(780724832,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property form_disc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1515279897,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property form_disc_more() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3198367430,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property form_disc_nodisc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(3588128733,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property form_folder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(1066889032,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property form_iso_file() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2498338732,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property info_arrow_back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3526938413,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property info_arrow_next() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1608859357,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property M4A() As String
            Get
                Return ResourceManager.GetString(Module1.be(Of String)(CType(425954405,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property M4B() As String
            Get
                Return ResourceManager.GetString(Module1.be(Of String)(CType(2939802395,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property M4R() As String
            Get
                Return ResourceManager.GetString(Module1.be(Of String)(CType(1582862329,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property MKA() As String
            Get
                Return ResourceManager.GetString(Module1.bi(Of String)(CType(2052601981,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property more_final_action() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(137404828,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property move_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(477609442,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property move_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2331678206,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property MP2() As String
            Get
                Return ResourceManager.GetString(Module1.bg(Of String)(CType(4015644663,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property MP3() As String
            Get
                Return ResourceManager.GetString(Module1.bh(Of String)(CType(1075741173,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property music_format() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3791488396,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property OGG() As String
            Get
                Return ResourceManager.GetString(Module1.bh(Of String)(CType(2879170779,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_aac() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1914950745,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_convert() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(2703597819,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_flac() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(1122510655,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_m4a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(401086595,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_more() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(3436831540,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_mp3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(1627999498,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_ogg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(482234049,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1668325591,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_player() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(842815532,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(2285141464,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(197832543,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_unpaused() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1379290816,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_wav() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(989878397,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property out_wma() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(3306384217,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_backward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(1214025495,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_backward_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(1341761398,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_exit_fullscreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(2598633913,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_forward() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(814846527,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_forward_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3976938845,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_fullscreen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1056142815,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_iphone() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(699694998,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_ipod_classic() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(3019259757,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_ipod_nano() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(52585586,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_ipod_shuffle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(4207559718,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_ipod_touch() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1949063971,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2289268585,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_play() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(3634400054,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_sandisk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(3615799936,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_setting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(4176167681,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_sign_audio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(1126066902,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_sign_bluray() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(1114009424,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_sign_dvd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(2735141896,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_sign_image() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(3060774117,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_sign_video() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(179061015,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_vol_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(452256434,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_vol_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(4117984341,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property player_walkman() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2434017884,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property preset_add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2604120191,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property preset_favorite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(163221659,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property preset_remove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(200571073,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property RA() As String
            Get
                Return ResourceManager.GetString(Module1.be(Of String)(CType(241535988,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_folder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(3179563218,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(1444402481,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_more_options() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(2886728413,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(199638527,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_rec() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2490412091,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_remove_select_wave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3543870379,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(767108040,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_select_wave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(4149070216,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_setting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(4233022845,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_settings2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(2743326500,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2246858964,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_training() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(595197515,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_undo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(1676941964,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_wave_amplify() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2492743456,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_wave_copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(1028777665,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_wave_delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(486369660,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_wave_delete_silence() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(4169001845,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_wave_paste() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(1498459983,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property record_wave_trim() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1166778888,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property remove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(1612920964,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_audio_sign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(4096813883,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_bluray_sign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(2430545687,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_dvd_sign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(694606359,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_edit_title() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3343640417,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_edited_tag() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(2240745141,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_image_sign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(4293328516,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_move_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(2293906468,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_move_down_hover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2573985105,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_move_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(3146212223,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_move_up_hover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(1303483288,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_play_sign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2000825441,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_remove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(2919037934,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_remove_hover() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(1542076793,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_status_done() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(657452032,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_status_error() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(3664573655,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property row_video_sign() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(1431395961,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property search_erase() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(382500668,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property search_find() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(3096380800,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property social_facebook() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2434997949,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property social_googleplus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(4007816811,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property social_twitter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(2063603903,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Public ReadOnly Property sound() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream(Module1.bf(Of String)(CType(1716576974,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property Splash() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(2039203718,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property splash_burn_audio_cd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(2861963756,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property splash_cd_ripper() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(4091787093,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property splash_convert_audio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(844610952,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property splash_download_audio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(58337499,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property splash_extract_audio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(4088347900,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property splash_record_audio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3399195434,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property training1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(4210493539,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property trial_check() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(912141319,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property trial_cross() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bh(Of String)(CType(2217263387,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property trim_left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(1203696036,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property trim_left_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3992316400,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property trim_left_selected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3303163934,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property trim_pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(4024326900,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property trim_play() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bg(Of String)(CType(2843429015,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property trim_reset() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(573055284,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property trim_right() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.be(Of String)(CType(2423939506,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property trim_right_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bf(Of String)(CType(286475452,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property trim_right_selected() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Module1.bi(Of String)(CType(3207132434,UInteger)), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property WAV() As String
            Get
                Return ResourceManager.GetString(Module1.bg(Of String)(CType(1882281407,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property WMA() As String
            Get
                Return ResourceManager.GetString(Module1.bi(Of String)(CType(1796817002,UInteger)), resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Public ReadOnly Property error_opening_menustrip() As String
            Get
                Return ResourceManager.GetString("error_opening_menustrip", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
