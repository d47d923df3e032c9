' Reads one value out of a key=value text block that describes a media item, picking the value by
' a MediaInfoType member. GetMediaInfo splits the text on CR LF and walks every line. For the
' requested type, it tests each line against that type's fixed key prefix and keeps whatever
' follows the prefix. Section headers such as [Video] or [General] are not tracked, so a key is
' matched in whichever section it appears. ExParam narrows a few lookups to one numbered entry,
' such as a clip, a track or a disc title. Failures and whitespace-only values both come back as
' an empty string, so callers can test for "" instead of catching exceptions.
Imports System.IO
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Threading.Thread
Imports System.Management
Imports System.Environment

Partial Module MediaTools

    ''' <summary>
    ''' Returns the value for InfType found in DataStr, or "" when no line carries its key. The loop
    ''' never stops early, so for ordinary keys each later matching line overwrites the earlier one
    ''' and the last match wins. AUDIO_ID and SUBTITLE_ID instead collect their matches into a
    ''' comma-separated list. ExParam is read only by the clip, track-language, DVD title and
    ''' Blu-ray title lookups; every other type ignores it.
    ''' </summary>
    Public Function GetMediaInfo(ByVal DataStr As String, ByVal InfType As MediaInfoType, Optional ByVal ExParam As String = ""
                    ) As String
        ' Starts empty, so a call returns "" for a type whose key never appears, for a type with
        ' an empty Case, or for a type with no Case at all.
        Dim result As String = ("")
        ' The Try wraps the whole loop, so a single exception, such as CDbl failing on a
        ' non-numeric Length value, abandons all remaining lines and hands control to the Catch.
        Try
            ' get all lines with data
            Dim lines() As String = Split(DataStr, vbCrLf)
            Dim line As String
            ' Every line is visited even after a match, which is what lets later lines replace
            ' earlier ones or append to a list.
            For Each line In lines
                ' Header lines like [Audio] start with no key prefix, so they fall through every
                ' Case without effect.
                Select Case InfType

                    ' Line Data:
                    '[Video]
                    'VFormat=H.264
                    'VCodec=MP4/ISO/AVC (avc1)
                    'VWidth=712
                    'VHeight=480
                    'VBitrate=1207
                    'FPS=23,976024
                    'Aspect=1,483333
                    '[Audio]
                    'AFormat=AAC
                    'ACodec=AAC LC (mp4a)
                    'ABitrate=160



                    'Format synopsys:
                    '[xxx]		<- General of each media type (audio, video, images, subtitles)
                    'key=value	<- Properties values, besides container and duration

                    'In [General] the media container is listed along with the duration
                    'Container=MPEG-4
                    'Length=2,32

                    ' VIDEO CODEC TAGS

                    Case MediaInfoType.VIDEO_FORMAT
                        ' String.StartsWith is case-sensitive here, so "vformat=" would not match.
                        ' For the sample block, "VFormat=H.264" yields "H.264".
                        If line.StartsWith("VFormat=") = True Then
                            result = line.Replace("VFormat=", "")
                        End If

                    Case MediaInfoType.VIDEO_CODEC
                        ' The codec text is kept whole, including spaces and brackets, e.g.
                        ' "MP4/ISO/AVC (avc1)".
                        If line.StartsWith("VCodec=") = True Then
                            result = line.Replace("VCodec=", "")
                        End If

                    Case MediaInfoType.VIDEO_WIDTH
                        ' Width and height come back as text, e.g. "712" and "480"; the caller
                        ' must convert them to numbers.
                        If line.StartsWith("VWidth=") = True Then
                            result = line.Replace("VWidth=", "")
                        End If

                    Case MediaInfoType.VIDEO_HEIGHT
                        If line.StartsWith("VHeight=") = True Then
                            result = line.Replace("VHeight=", "")
                        End If

                    Case MediaInfoType.VIDEO_BITRATE
                        If line.StartsWith("VBitrate=") = True Then
                            result = line.Replace("VBitrate=", "")
                        End If

                    Case MediaInfoType.VIDEO_FPS
                        ' FPS is returned exactly as written, e.g. "23,976024" keeps its comma,
                        ' because no number parsing is done for this key.
                        If line.StartsWith("FPS=") = True Then
                            result = line.Replace("FPS=", "")
                        End If

                    Case MediaInfoType.VIDEO_ASPECT
                        ' Aspect is read from the Aspect= key and is distinct from the
                        ' AspectRatio= editing key further down.
                        If line.StartsWith("Aspect=") = True Then
                            result = line.Replace("Aspect=", "")
                        End If



                    ' AUDIO CODEC TAGS

                    Case MediaInfoType.AUDIO_FORMAT
                        If line.StartsWith("AFormat=") = True Then
                            result = line.Replace("AFormat=", "")
                        End If

                    Case MediaInfoType.AUDIO_CODEC
                        If line.StartsWith("ACodec=") = True Then
                            result = line.Replace("ACodec=", "")
                        End If

                    Case MediaInfoType.AUDIO_BITRATE
                        ' Audio bitrate is returned as text, e.g. "160" from the sample block.
                        If line.StartsWith("ABitrate=") = True Then
                            result = line.Replace("ABitrate=", "")
                        End If

                    Case MediaInfoType.AUDIO_RATE
                        If line.StartsWith("ARate=") = True Then
                            result = line.Replace("ARate=", "")
                        End If

                    Case MediaInfoType.AUDIO_NCH
                        ' The NCh= key is returned as written.
                        If line.StartsWith("NCh=") = True Then
                            result = line.Replace("NCh=", "")
                        End If

                    Case MediaInfoType.START_TIME
                        ' Raw Start= text, with no parsing, so a malformed value still comes back
                        ' as is.
                        If line.StartsWith("Start=") = True Then
                            result = line.Replace("Start=", "")
                        End If

                    Case MediaInfoType.START_TIME_FORMAT
                        ' Reads the same Start= line as START_TIME, but parses it with CDbl and
                        ' formats it with Convert_TimeSecToHHMMSS. CDbl follows the current
                        ' culture's number settings, and a value it cannot read throws, which ends
                        ' the whole call with "".
                        If line.StartsWith("Start=") = True Then
                            result = Convert_TimeSecToHHMMSS(CDbl(line.Replace("Start=", "")), False)
                        End If

                    Case MediaInfoType.LENGTH
                        ' Any line that begins with Length= counts, whatever section it sits in,
                        ' and the last one wins. Lines shaped like "#Title=2, Length=…" do not
                        ' match because they begin with #Title.
                        If line.StartsWith("Length=") = True Then
                            result = line.Replace("Length=", "")
                        End If

                    Case MediaInfoType.LENGTH_TIME_FORMAT
                        ' Same Length= line as LENGTH, parsed and formatted the same way as
                        ' START_TIME_FORMAT, so it follows the same failure rule.
                        If line.StartsWith("Length=") = True Then
                            result = Convert_TimeSecToHHMMSS(CDbl(line.Replace("Length=", "")), False)
                        End If

                    Case MediaInfoType.SEEKABLE
                        ' Seek= is returned as written, with no conversion to a Boolean.
                        If line.StartsWith("Seek=") = True Then
                            result = line.Replace("Seek=", "")
                        End If

                    Case MediaInfoType.CHAPTERS
                        ' The same Chapters= key is read by DVD_CHAPTERS and, when ExParam is
                        ' blank, by the DVD and Blu-ray title-chapter types. All four therefore
                        ' give the same answer in that case.
                        If line.StartsWith("Chapters=") = True Then
                            result = line.Replace("Chapters=", "")
                        End If

                    ' Global for any clip file
                    Case MediaInfoType.CLIP_INFO_TOTAL
                        ' The "#=" key is returned as text; callers that loop over clip entries
                        ' must convert it themselves.
                        If line.StartsWith("#=") = True Then
                            result = line.Replace("#=", "")
                        End If

                    Case MediaInfoType.CLIP_INFO_NAME
                        ' A blank or whitespace ExParam reads the unnumbered "#Name=" key.
                        ' Otherwise ExParam is spliced between "#Name" and "=", so ExParam "3"
                        ' matches "#Name3=Intro" and returns "Intro".
                        If Trim(ExParam) = "" Then
                            If line.StartsWith("#Name=") = True Then
                                result = line.Replace("#Name=", "")
                            End If
                        Else
                            If line.StartsWith("#Name" & ExParam & "=") = True Then
                                result = line.Replace("#Name" & ExParam & "=", "")
                            End If
                        End If

                    Case MediaInfoType.CLIP_INFO_VALUE
                        ' Follows the CLIP_INFO_NAME scheme with the branches in the other order:
                        ' ExParam "2" looks for "#Value2=", and a blank ExParam looks for
                        ' "#Value=".
                        If Trim(ExParam) <> "" Then
                            If line.StartsWith("#Value" & ExParam & "=") = True Then
                                result = line.Replace("#Value" & ExParam & "=", "")
                            End If
                        Else
                            If line.StartsWith("#Value=") = True Then
                                result = line.Replace("#Value=", "")
                            End If
                        End If

                    ' MULTIPLE AUDIO TRACKS & SUBTITLES TAGS
                    Case MediaInfoType.AUDIO_ID
                        If line.StartsWith("ID_AUDIO_ID=") = True Then
                            ' The first id found becomes the list as is, with no leading comma.
                            If result = ("") Then
                                result = line.Replace("ID_AUDIO_ID=", "")
                            ElseIf InStr(result, line.Replace("ID_AUDIO_ID=", ""), CompareMethod.Text) = 0 Then
                                ' A zero id is appended only when result is whitespace-only, which
                                ' the empty case above never reaches. So 0 is kept only when it
                                ' comes first: 0 then 1 gives "0,1", but 1 then 0 gives "1".
                                If line.Replace("ID_AUDIO_ID=", "") = "0" Then
                                    If Trim(result) = "" Then
                                        result = result & "," & line.Replace("ID_AUDIO_ID=", "")
                                    End If
                                Else
                                    ' Any other id not yet in the list is appended after a comma.
                                    result = result & "," & line.Replace("ID_AUDIO_ID=", "")
                                End If
                            End If
                        End If

                    Case MediaInfoType.AUDIO_ID_LANG
                        ' ExParam is the track id inside the key, so ExParam "1" matches
                        ' "ID_AID_1_LANG=eng". A blank ExParam looks for "ID_AID__LANG=".
                        If line.StartsWith("ID_AID_" & ExParam & "_LANG=") = True Then
                            ' Only the part before the first comma is used. A value with no comma
                            ' gives one element, so index 0 always exists.
                            Dim audioLangParts() As String = Split(line.Replace("ID_AID_" & ExParam & "_LANG=", ""), ",", -1, CompareMethod.Text)
                            ' The lowercased code is looked up in Dictionary_LngCultureName. On a
                            ' hit, TryGetValue writes the mapped name straight into result through
                            ' its ByRef argument, replacing any earlier value.
                            Dictionary_LngCultureName.TryGetValue(LCase(audioLangParts(0)), result)
                            ' When no name came back, the raw code from the line is used instead,
                            ' e.g. "xyz,default" with no entry for "xyz" yields "xyz".
                            If result = "" Then
                                result = audioLangParts(0)
                            End If
                        End If

                    Case MediaInfoType.SUBTITLE_ID
                        ' Unlike AUDIO_ID, every ID_SUBTITLE_ID= line is appended with no
                        ' duplicate check, so ids 0, 1, 1 give "0,1,1".
                        If line.StartsWith("ID_SUBTITLE_ID=") = True Then
                            If result <> ("") Then
                                result = result & "," & line.Replace("ID_SUBTITLE_ID=", "")
                            Else
                                result = line.Replace("ID_SUBTITLE_ID=", "")
                            End If
                        End If

                    Case MediaInfoType.SUBTITLE_ID_LANG
                        ' Same lookup as AUDIO_ID_LANG, with the subtitle key "ID_SID_" & ExParam
                        ' & "_LANG=", e.g. ExParam "0" matches "ID_SID_0_LANG=".
                        If line.StartsWith("ID_SID_" & ExParam & "_LANG=") = True Then
                            Dim subtitleLangParts() As String = Split(line.Replace("ID_SID_" & ExParam & "_LANG=", ""), ",", -1, CompareMethod.Text)
                            Dictionary_LngCultureName.TryGetValue(LCase(subtitleLangParts(0)), result)
                            If result = "" Then
                                result = subtitleLangParts(0)
                            End If
                        End If

                    Case MediaInfoType.FILENAME_ID
                        ' ID_FILENAME= is returned as written, including any path separators or
                        ' spaces.
                        If line.StartsWith("ID_FILENAME=") = True Then
                            result = line.Replace("ID_FILENAME=", "")
                        End If

                    Case MediaInfoType.DEMUXER_ID
                        ' ID_DEMUXER= is returned as written.
                        If line.StartsWith("ID_DEMUXER=") = True Then
                            result = line.Replace("ID_DEMUXER=", "")
                        End If

                    ' DVD TAGS

                    Case MediaInfoType.DVD_TOTAL_TITLES
                        ' DVD_Titles= is the DVD title count, returned as text.
                        If line.StartsWith("DVD_Titles=") = True Then
                            result = line.Replace("DVD_Titles=", "")
                        End If

                    Case MediaInfoType.DVD_TITLE_CHAPTERS
                        ' A blank ExParam reads a plain Chapters= line, the same one CHAPTERS
                        ' reads. Otherwise ExParam is the title number in "#Title=<n>, Chapters=",
                        ' so ExParam "2" turns "#Title=2, Chapters=14" into "14". The ", " after
                        ' the number stops "#Title=12" from matching ExParam "1".
                        If Trim(ExParam) = "" Then
                            If line.StartsWith("Chapters=") = True Then
                                result = line.Replace("Chapters=", "")
                            End If
                        Else
                            If line.StartsWith("#Title=" & ExParam & ", Chapters=") = True Then
                                result = line.Replace("#Title=" & ExParam & ", Chapters=", "")
                            End If
                        End If

                    Case MediaInfoType.DVD_TITLE_ANGLES
                        ' Angles use the same title-number pattern, with the blank-ExParam branch
                        ' second.
                        If Trim(ExParam) <> "" Then
                            If line.StartsWith("#Title=" & ExParam & ", Angles=") = True Then
                                result = line.Replace("#Title=" & ExParam & ", Angles=", "")
                            End If
                        Else
                            If line.StartsWith("Angles=") = True Then
                                result = line.Replace("Angles=", "")
                            End If
                        End If

                    Case MediaInfoType.DVD_TITLE_LENGTH
                        ' A blank ExParam reads any plain Length= line, which is shared with
                        ' LENGTH. A title number reads only that title's "#Title=<n>, Length="
                        ' line.
                        If Trim(ExParam) = "" Then
                            If line.StartsWith("Length=") = True Then
                                result = line.Replace("Length=", "")
                            End If
                        Else
                            If line.StartsWith("#Title=" & ExParam & ", Length=") = True Then
                                result = line.Replace("#Title=" & ExParam & ", Length=", "")
                            End If
                        End If

                    Case MediaInfoType.DVD_TITLE_LENGTH_TIME_FORMAT
                        ' The per-title or plain length is parsed by CDbl and formatted by
                        ' Convert_TimeSecToHHMMSS. A value that cannot be parsed throws, and the
                        ' whole call returns "".
                        If Trim(ExParam) <> "" Then
                            If line.StartsWith("#Title=" & ExParam & ", Length=") = True Then
                                result = Convert_TimeSecToHHMMSS(CDbl(line.Replace("#Title=" & ExParam & ", Length=", "")), False)
                            End If
                        Else
                            If line.StartsWith("Length=") = True Then
                                result = Convert_TimeSecToHHMMSS(CDbl(line.Replace("Length=", "")), False)
                            End If
                        End If

                    Case MediaInfoType.DVD_DISC_ID
                        ' DVD_DISC_ID= is returned as written.
                        If line.StartsWith("DVD_DISC_ID=") = True Then
                            result = line.Replace("DVD_DISC_ID=", "")
                        End If

                    Case MediaInfoType.DVD_VOLUME_ID
                        ' DVD_VOLUME_ID= is returned as written.
                        If line.StartsWith("DVD_VOLUME_ID=") = True Then
                            result = line.Replace("DVD_VOLUME_ID=", "")
                        End If

                    Case MediaInfoType.DVD_CURRENT_TITLE
                        ' DVD_Title= is read with its trailing "=", so it never matches a
                        ' "DVD_Titles=" line.
                        If line.StartsWith("DVD_Title=") = True Then
                            result = line.Replace("DVD_Title=", "")
                        End If

                    Case MediaInfoType.DVD_CHAPTERS
                        ' Reads the same Chapters= key as CHAPTERS, with no title filter.
                        If line.StartsWith("Chapters=") = True Then
                            result = line.Replace("Chapters=", "")
                        End If

                    Case MediaInfoType.DRM_Protected
                        ' Flags DRM when any line starts with "drm", "Encrypted" or "protected",
                        ' matched case-sensitively anywhere in the block. The line's value is
                        ' ignored, and the result is either the fixed text "DRM" or "".
                        If line.StartsWith("drm") = True Or line.StartsWith("Encrypted") = True Or line.StartsWith("protected") = True Then
                            result = "DRM"
                        End If

                    Case MediaInfoType.ORIGINAL_MEDIA_PATH
                        ' "MediaPath=" lines do not start with "OriginalMediaPath=" and the
                        ' reverse is also true, so these two keys never pick up each other's
                        ' lines.
                        If line.StartsWith("OriginalMediaPath=") = True Then
                            result = line.Replace("OriginalMediaPath=", "")
                        End If

                    Case MediaInfoType.SOURCE_MEDIA_PATH
                        If line.StartsWith("MediaPath=") = True Then
                            result = line.Replace("MediaPath=", "")
                        End If

                    ' BLU-RAY TAGS

                    Case MediaInfoType.BLURAY_TOTAL_TITLES
                        ' BD_Titles= is the Blu-ray title count, returned as text.
                        If line.StartsWith("BD_Titles=") = True Then
                            result = line.Replace("BD_Titles=", "")
                        End If

                    Case MediaInfoType.BLURAY_TITLE_CHAPTERS
                        ' The Blu-ray title lookups mirror the DVD ones key for key, so a blank
                        ' ExParam falls back to the same shared Chapters=, Angles= and Length=
                        ' lines.
                        If Trim(ExParam) = "" Then
                            If line.StartsWith("Chapters=") = True Then
                                result = line.Replace("Chapters=", "")
                            End If
                        Else
                            If line.StartsWith("#Title=" & ExParam & ", Chapters=") = True Then
                                result = line.Replace("#Title=" & ExParam & ", Chapters=", "")
                            End If
                        End If

                    Case MediaInfoType.BLURAY_TITLE_ANGLES
                        ' Angles for a Blu-ray title, e.g. ExParam "1" matches "#Title=1,
                        ' Angles=3" and returns "3".
                        If Trim(ExParam) <> "" Then
                            If line.StartsWith("#Title=" & ExParam & ", Angles=") = True Then
                                result = line.Replace("#Title=" & ExParam & ", Angles=", "")
                            End If
                        Else
                            If line.StartsWith("Angles=") = True Then
                                result = line.Replace("Angles=", "")
                            End If
                        End If


                    Case MediaInfoType.BLURAY_TITLE_LENGTH
                        ' A title-specific length is returned raw here; the TIME_FORMAT variant
                        ' below parses and formats it.
                        If Trim(ExParam) <> "" Then
                            If line.StartsWith("#Title=" & ExParam & ", Length=") = True Then
                                result = line.Replace("#Title=" & ExParam & ", Length=", "")
                            End If
                        Else
                            If line.StartsWith("Length=") = True Then
                                result = line.Replace("Length=", "")
                            End If
                        End If

                    Case MediaInfoType.BLURAY_TITLE_LENGTH_TIME_FORMAT
                        ' Parsed and formatted like DVD_TITLE_LENGTH_TIME_FORMAT, with the same
                        ' rule that a parse failure empties the result.
                        If Trim(ExParam) <> "" Then
                            If line.StartsWith("#Title=" & ExParam & ", Length=") = True Then
                                result = Convert_TimeSecToHHMMSS(CDbl(line.Replace("#Title=" & ExParam & ", Length=", "")), False)
                            End If
                        Else
                            If line.StartsWith("Length=") = True Then
                                result = Convert_TimeSecToHHMMSS(CDbl(line.Replace("Length=", "")), False)
                            End If
                        End If


                    Case MediaInfoType.BLURAY_CURRENT_TITLE
                        ' BD_Title= is read with its trailing "=", so it never matches a
                        ' "BD_Titles=" line.
                        If line.StartsWith("BD_Title=") = True Then
                            result = line.Replace("BD_Title=", "")
                        End If

                    ' PICTURE/JPG TAGS

                    Case MediaInfoType.IMAGE_WIDTH
                        ' Image size comes from the JWidth= and JHeight= keys, separate from the
                        ' VWidth= and VHeight= keys used for video.
                        If line.StartsWith("JWidth=") = True Then
                            result = line.Replace("JWidth=", "")
                        End If

                    Case MediaInfoType.IMAGE_HEIGHT
                        If line.StartsWith("JHeight=") = True Then
                            result = line.Replace("JHeight=", "")
                        End If

                    Case MediaInfoType.IMAGE_ORIENTATION
                        If line.StartsWith("Orientation=") = True Then
                            result = line.Replace("Orientation=", "")
                        End If

                    Case MediaInfoType.IMAGE_TITLE
                        ' IMAGE_TITLE reads the ImageDescription= key, while IMAGE_DESCRIPTION
                        ' below reads UserComment=.
                        If line.StartsWith("ImageDescription=") = True Then
                            result = line.Replace("ImageDescription=", "")
                        End If

                    Case MediaInfoType.IMAGE_DESCRIPTION
                        If line.StartsWith("UserComment=") = True Then
                            result = line.Replace("UserComment=", "")
                        End If

                    Case MediaInfoType.IMAGE_COPYRIGHT
                        If line.StartsWith("Copyright=") = True Then
                            result = line.Replace("Copyright=", "")
                        End If

                    Case MediaInfoType.IMAGE_MAKER
                        If line.StartsWith("Make=") = True Then
                            result = line.Replace("Make=", "")
                        End If

                    Case MediaInfoType.IMAGE_MODEL
                        If line.StartsWith("Model=") = True Then
                            result = line.Replace("Model=", "")
                        End If

                    Case MediaInfoType.IMAGE_SOFTWARE
                        If line.StartsWith("Software=") = True Then
                            result = line.Replace("Software=", "")
                        End If

                    Case MediaInfoType.IMAGE_GENERAL
                        ' IMAGE_GENERAL reads DateCreated=. This and the other two date keys are
                        ' returned as text, with no date parsing.
                        If line.StartsWith("DateCreated=") = True Then
                            result = line.Replace("DateCreated=", "")
                        End If

                    Case MediaInfoType.IMAGE_ORIGINAL
                        If line.StartsWith("DateOriginal=") = True Then
                            result = line.Replace("DateOriginal=", "")
                        End If

                    Case MediaInfoType.IMAGE_DIGITIZED
                        If line.StartsWith("DateDigitized=") = True Then
                            result = line.Replace("DateDigitized=", "")
                        End If

                    Case MediaInfoType.IMAGE_EXPOSURE_TIME
                        ' Exposure and camera values are returned as written, with no unit or
                        ' number conversion.
                        If line.StartsWith("ExposureTime=") = True Then
                            result = line.Replace("ExposureTime=", "")
                        End If

                    Case MediaInfoType.IMAGE_EXPOSURE_PROGRAM
                        If line.StartsWith("ExposureProgram=") = True Then
                            result = line.Replace("ExposureProgram=", "")
                        End If

                    Case MediaInfoType.IMAGE_EXPOSURE_MODE
                        If line.StartsWith("ExposureMode=") = True Then
                            result = line.Replace("ExposureMode=", "")
                        End If

                    Case MediaInfoType.IMAGE_ISO_SENSITIVITY
                        If line.StartsWith("ISOSpeedRatings=") = True Then
                            result = line.Replace("ISOSpeedRatings=", "")
                        End If

                    Case MediaInfoType.IMAGE_SUBJECT_DISTANCE
                        If line.StartsWith("SubjectDistance=") = True Then
                            result = line.Replace("SubjectDistance=", "")
                        End If

                    Case MediaInfoType.IMAGE_FOCAL_LENGTH
                        If line.StartsWith("FocalLength=") = True Then
                            result = line.Replace("FocalLength=", "")
                        End If

                    Case MediaInfoType.IMAGE_FLASH
                        If line.StartsWith("Flash=") = True Then
                            result = line.Replace("Flash=", "")
                        End If

                    Case MediaInfoType.IMAGE_LIGHT_SOURCE
                        If line.StartsWith("LightSource=") = True Then
                            result = line.Replace("LightSource=", "")
                        End If


                    ' EDITING TAGS

                    Case MediaInfoType.EDIT_TRIM_START
                        ' Trim= here is a key name in the data, not the Trim function used
                        ' elsewhere in this method.
                        If line.StartsWith("Trim=") = True Then
                            result = line.Replace("Trim=", "")
                        End If

                    Case MediaInfoType.EDIT_TRIM_DURATION
                        If line.StartsWith("Duration=") = True Then
                            result = line.Replace("Duration=", "")
                        End If

                    ' These four types have no key to look for, so result stays as it was and the
                    ' call returns "".
                    Case MediaInfoType.EDIT_TRIM_END, MediaInfoType.EDIT_CUE_START, MediaInfoType.EDIT_CUE_DURATION, MediaInfoType.EDIT_CUE_END
                        ' Not used with MediaInfo

                    Case MediaInfoType.EDIT_ROTATION
                        If line.StartsWith("Rotation=") = True Then
                            result = line.Replace("Rotation=", "")
                        End If

                    Case MediaInfoType.EDIT_DEINTERLACE
                        If line.StartsWith("Deinterlace=") = True Then
                            result = line.Replace("Deinterlace=", "")
                        End If

                    Case MediaInfoType.EDIT_ASPECT_RATIO
                        If line.StartsWith("AspectRatio=") = True Then
                            result = line.Replace("AspectRatio=", "")
                        End If

                    Case MediaInfoType.EDIT_ADJUST_BRIGHTNESS
                        If line.StartsWith("Brightness=") = True Then
                            result = line.Replace("Brightness=", "")
                        End If

                    Case MediaInfoType.EDIT_ADJUST_CONTRAST
                        If line.StartsWith("Contrast=") = True Then
                            result = line.Replace("Contrast=", "")
                        End If

                    Case MediaInfoType.EDIT_ADJUST_SATURATION
                        If line.StartsWith("Saturation=") = True Then
                            result = line.Replace("Saturation=", "")
                        End If

                    Case MediaInfoType.EDIT_ADJUST_HUE
                        If line.StartsWith("Hue=") = True Then
                            result = line.Replace("Hue=", "")
                        End If

                    Case MediaInfoType.EDIT_ADJUST_GAMMA
                        If line.StartsWith("Gamma=") = True Then
                            result = line.Replace("Gamma=", "")
                        End If

                    Case MediaInfoType.EDIT_VIDEO_FILTER
                        If line.StartsWith("VFilter=") = True Then
                            result = line.Replace("VFilter=", "")
                        End If

                    Case MediaInfoType.EDIT_AUDIO_EQ_PRESET
                        If line.StartsWith("EQ=") = True Then
                            result = line.Replace("EQ=", "")
                        End If

                    Case MediaInfoType.EDIT_AUDIO_EQ_VALUE
                        ' The key text contains the two apostrophes exactly as written in the
                        ' literal, so only lines starting with those same characters match.
                        If line.StartsWith("Eq''=") = True Then
                            result = line.Replace("Eq''=", "")
                        End If

                    Case MediaInfoType.EDIT_AUDIO_CHANNELS
                        ' MapChannel= is returned as one raw string; any structure inside it is
                        ' left to the caller.
                        If line.StartsWith("MapChannel=") = True Then
                            result = line.Replace("MapChannel=", "")
                        End If

                    Case MediaInfoType.EDIT_AUDIO_VOLUME
                        If line.StartsWith("Volume=") = True Then
                            result = line.Replace("Volume=", "")
                        End If

                    Case MediaInfoType.EDIT_AUDIO_ADD
                        ' AddAudio= and AddSubtitle= yield one value each; if several such lines
                        ' exist, only the last one is returned.
                        If line.StartsWith("AddAudio=") = True Then
                            result = line.Replace("AddAudio=", "")
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_ADD
                        If line.StartsWith("AddSubtitle=") = True Then
                            result = line.Replace("AddSubtitle=", "")
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_FILE
                        ' The Sub_ font and position keys are independent, so each one needs its
                        ' own call.
                        If line.StartsWith("Sub_FontFile=") = True Then
                            result = line.Replace("Sub_FontFile=", "")
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_NAME
                        If line.StartsWith("Sub_FontName=") = True Then
                            result = line.Replace("Sub_FontName=", "")
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_SIZE
                        If line.StartsWith("Sub_FontSize=") = True Then
                            result = line.Replace("Sub_FontSize=", "")
                        End If

                    Case MediaInfoType.EDIT_SUBTITLE_FONT_POS
                        If line.StartsWith("Sub_Position=") = True Then
                            result = line.Replace("Sub_Position=", "")
                        End If

                End Select
            Next
        Catch ex As Exception
            ' Any failure throws away the partial result, including an id list already built, so
            ' the caller cannot tell an error from a missing key.
            result = ("")
        End Try

        ' fix for LengthF & others
        If Trim(result) = "" Then
            ' A value that is empty or only spaces, e.g. from "VFormat=   ", becomes "". Other
            ' values keep their surrounding spaces.
            result = ("")
        End If


        ' Trim treats Nothing as "", so callers always receive a string and never Nothing.
        Return result

    End Function

End Module
