Partial Module MediaTools

    ''' <summary>
    ''' Values are implicit and follow member order from VIDEO_FORMAT at 0, so inserting or moving a
    ''' member here renumbers every later member up to EDIT_ROTATION. Members are passed to
    ''' GetMediaInfo to choose which value to read from raw media info text, for example
    ''' DVD_TOTAL_TITLES, AUDIO_ID and VIDEO_WIDTH in the disc adders.
    ''' </summary>
    Public Enum MediaInfoType
        VIDEO_FORMAT
        VIDEO_CODEC
        VIDEO_WIDTH
        VIDEO_HEIGHT
        VIDEO_BITRATE
        VIDEO_FPS
        VIDEO_ASPECT
        AUDIO_FORMAT
        AUDIO_CODEC
        AUDIO_BITRATE
        AUDIO_RATE
        AUDIO_NCH
        START_TIME
        START_TIME_FORMAT
        LENGTH
        LENGTH_TIME_FORMAT
        SEEKABLE
        CHAPTERS
        CLIP_INFO_TOTAL
        CLIP_INFO_NAME
        CLIP_INFO_VALUE
        AUDIO_ID
        AUDIO_ID_LANG
        SUBTITLE_ID
        SUBTITLE_ID_LANG
        FILENAME_ID
        DEMUXER_ID
        DVD_TOTAL_TITLES
        DVD_TITLE_CHAPTERS
        DVD_TITLE_ANGLES
        DVD_TITLE_LENGTH
        DVD_TITLE_LENGTH_TIME_FORMAT
        DVD_DISC_ID
        DVD_VOLUME_ID
        DVD_CURRENT_TITLE
        DVD_CHAPTERS
        DRM_Protected
        ORIGINAL_MEDIA_PATH
        SOURCE_MEDIA_PATH
        BLURAY_TOTAL_TITLES
        BLURAY_TITLE_CHAPTERS
        BLURAY_TITLE_ANGLES
        ''' <summary>
        ''' AddBD reads this through Val to pick the screenshot position, so text that is not
        ''' numeric gives a length of 0, and 0 \ 2 puts the screenshot at position 0.
        ''' </summary>
        BLURAY_TITLE_LENGTH
        BLURAY_TITLE_LENGTH_TIME_FORMAT
        BLURAY_CURRENT_TITLE
        IMAGE_WIDTH
        IMAGE_HEIGHT
        IMAGE_ORIENTATION
        IMAGE_TITLE
        IMAGE_DESCRIPTION
        IMAGE_COPYRIGHT
        IMAGE_MAKER
        IMAGE_MODEL
        IMAGE_SOFTWARE
        IMAGE_GENERAL
        IMAGE_ORIGINAL
        IMAGE_DIGITIZED
        IMAGE_EXPOSURE_TIME
        IMAGE_EXPOSURE_PROGRAM
        IMAGE_EXPOSURE_MODE
        IMAGE_ISO_SENSITIVITY
        IMAGE_SUBJECT_DISTANCE
        IMAGE_FOCAL_LENGTH
        IMAGE_FLASH
        IMAGE_LIGHT_SOURCE
        EDIT_TRIM_START
        EDIT_TRIM_DURATION
        ''' <summary>
        ''' Fixed at 71, so 68 to 70 go unused and every later edit member keeps its value
        ''' (EDIT_SUBTITLE_FONT_POS is 89). Adding more than three members above this line makes one
        ''' of them equal 71 as well.
        ''' </summary>
        EDIT_ROTATION = 71
        EDIT_DEINTERLACE
        EDIT_ASPECT_RATIO
        EDIT_ADJUST_BRIGHTNESS
        EDIT_ADJUST_CONTRAST
        EDIT_ADJUST_SATURATION
        EDIT_ADJUST_HUE
        EDIT_ADJUST_GAMMA
        EDIT_VIDEO_FILTER
        EDIT_AUDIO_EQ_PRESET
        EDIT_AUDIO_EQ_VALUE
        EDIT_AUDIO_CHANNELS
        EDIT_AUDIO_VOLUME
        EDIT_AUDIO_ADD
        EDIT_SUBTITLE_ADD
        EDIT_SUBTITLE_FONT_FILE
        EDIT_SUBTITLE_FONT_NAME
        EDIT_SUBTITLE_FONT_SIZE
        EDIT_SUBTITLE_FONT_POS
        ''' <summary>
        ''' EDIT_TRIM_END takes the value after EDIT_SUBTITLE_FONT_POS, which is 90, and the three
        ''' cue members follow as 91, 92 and 93. Its value is not next to EDIT_TRIM_START and
        ''' EDIT_TRIM_DURATION, so code must not assume the trim members are consecutive.
        ''' </summary>
        EDIT_TRIM_END
        EDIT_CUE_START
        EDIT_CUE_DURATION
        EDIT_CUE_END
    End Enum
    ''' <summary>
    ''' Implicit values run from 0 (PRESET_ID) to 25 (PRESET_DVD_DRIVE_NAME), so member order sets
    ''' the numbers.
    ''' </summary>
    Public Enum PresetValue
        PRESET_ID
        PRESET_DEVICE_TYPE
        PRESET_FORMAT_TYPE
        PRESET_FORMAT
        PRESET_MAKER
        PRESET_TITLE
        PRESET_IMAGE
        PRESET_REMOVABLE
        PRESET_EDITABLE
        PRESET_FAVORITE
        PRESET_VIDEO_WIDTH
        PRESET_VIDEO_HEIGHT
        PRESET_VIDEO_FPS
        PRESET_VIDEO_CODEC
        PRESET_VIDEO_BITRATE
        PRESET_VIDEO_ASPECT
        PRESET_AUDIO_CODEC
        PRESET_AUDIO_CHANNELS
        PRESET_AUDIO_SAMPLE_RATE
        PRESET_AUDIO_BITRATE
        PRESET_AUDIO_BITSIZE
        PRESET_DVD_TITLE
        PRESET_DVD_OUTPUT_TYPE
        PRESET_DVD_QUALITY
        PRESET_DVD_DISC_SIZE
        PRESET_DVD_DRIVE_NAME
    End Enum
    ''' <summary>
    ''' AddDVD and AddBD pass MediaType_DVD (2) and MediaType_BD (3) to GetThumbnail along with each
    ''' title's screenshot.
    ''' </summary>
    Public Enum m_MediaType
        ''' <summary>
        ''' -1 keeps "unknown" apart from the real types, which are numbered from 0.
        ''' </summary>
        MediaType_Unkown = -1
        MediaType_VIDEO = 0
        MediaType_AUDIO = 1
        MediaType_DVD = 2
        MediaType_BD = 3
    End Enum

End Module
