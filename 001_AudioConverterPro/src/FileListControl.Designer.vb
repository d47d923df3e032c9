Partial Public Class FileListControl

#Region " Cache "

    Partial Private Class ThumbListView_CheckBox
        Inherits CollectionBase
    End Class

    Private Class ThumbListView_Panel
        Inherits CollectionBase

        Public Function Add() As Panel
            Dim NewRowPanel As New Panel
            Me.List.Add(NewRowPanel)
            Me.HostForm.Controls.Add(NewRowPanel)
            Return NewRowPanel
        End Function

        Public Sub New(host As Panel)
            HostForm = host
        End Sub

        Default Public ReadOnly Property Item(Index As Integer) As Panel
            Get
                Return CType(List(Index), Panel)
            End Get
        End Property

        Private ReadOnly HostForm As Panel

        Public Overloads Sub Remove()
            If Me.Count > 0 Then
                Me.HostForm.Controls.Remove(Me(Count - 1))
                Me.List.RemoveAt(Me.Count - 1)
            End If
        End Sub
    End Class

    Private Class ThumbListView_Label
        Inherits CollectionBase

        Public Function Add() As Label
            Dim NewLabel As New Label
            List.Add(NewLabel)
            HostForm.Controls.Add(NewLabel)
            Return NewLabel
        End Function

        Public Sub New(host As Panel)
            HostForm = host
        End Sub

        Default Public ReadOnly Property Item(Index As Integer) As Label
            Get
                Return CType(List(Index), Label)
            End Get
        End Property

        Private ReadOnly HostForm As Panel

        Public Overloads Sub Remove()
            If Me.Count > 0 Then
                Me.HostForm.Controls.Remove(Me(Me.Count - 1))
                Me.List.RemoveAt(Me.Count - 1)
            End If
        End Sub
    End Class

    Private Class ThumbListView_PictureBox
        Inherits CollectionBase

        Public Function Add() As PictureBox
            Dim NewPicture As New PictureBox
            List.Add(NewPicture)
            HostForm.Controls.Add(NewPicture)
            Return NewPicture
        End Function

        Public Sub New(host As Panel)
            HostForm = host
        End Sub

        Default Public ReadOnly Property Item(Index As Integer) As PictureBox
            Get
                If Me.Count = Index Then
                    Return Nothing
                Else
                    Return CType(Me.List(Index), PictureBox)
                End If
            End Get
        End Property

        Private ReadOnly HostForm As Panel

        Public Overloads Sub Remove()
            If Me.Count > 0 Then
                Me.HostForm.Controls.Remove(Me(Me.Count - 1))
                Me.List.RemoveAt(Me.Count - 1)
            End If
        End Sub
    End Class

    Private Class ThumbListView_TextBox
        Inherits CollectionBase

        Public Function Add() As TextBox
            Dim NewTextBox As New TextBox
            List.Add(NewTextBox)
            HostForm.Controls.Add(NewTextBox)
            Return NewTextBox
        End Function

        Public Sub New(host As Panel)
            HostForm = host
        End Sub

        Default Public ReadOnly Property Item(Index As Integer) As TextBox
            Get
                Return CType(List(Index), TextBox)
            End Get
        End Property

        Private ReadOnly HostForm As Panel

        Public Overloads Sub Remove()
            If Me.Count > 0 Then
                Me.HostForm.Controls.Remove(Me(Me.Count - 1))
                Me.List.RemoveAt(Me.Count - 1)
            End If
        End Sub
    End Class

    Private Class ThumbListView_ComboBox
        Inherits CollectionBase

        Public Function Add() As ComboBox
            Dim NewCombo_Box As New ComboBox
            List.Add(NewCombo_Box)
            HostForm.Controls.Add(NewCombo_Box)
            Return NewCombo_Box
        End Function

        Public Sub New(host As Panel)
            HostForm = host
        End Sub

        Default Public ReadOnly Property Item(Index As Integer) As ComboBox
            Get
                Return CType(List(Index), ComboBox)
            End Get
        End Property

        Private ReadOnly HostForm As Panel

        Public Overloads Sub Remove()
            If Me.Count > 0 Then
                Me.HostForm.Controls.Remove(Me(Me.Count - 1))
                Me.List.RemoveAt(Me.Count - 1)
            End If
        End Sub
    End Class

    Private Class ThumbListView_Button
        Inherits CollectionBase

        Public Function Add() As Button
            Dim NewButton As New Button
            List.Add(NewButton)
            HostForm.Controls.Add(NewButton)
            Return NewButton
        End Function

        Public Sub New(host As Panel)
            HostForm = host
        End Sub

        Default Public ReadOnly Property Item(Index As Integer) As Button
            Get
                Return CType(List(Index), Button)
            End Get
        End Property

        Private ReadOnly HostForm As Panel

        Public Overloads Sub Remove()
            If Me.Count > 0 Then
                Me.HostForm.Controls.Remove(Me(Me.Count - 1))
                Me.List.RemoveAt(Me.Count - 1)
            End If
        End Sub
    End Class

#End Region

#Region " EnumClass "

    Public Class MyList
        Private sName As String
        Private iID As String

        Public Sub New()
            sName = ""
            iID = CStr(0)
        End Sub

        Public Sub New(Name As String, ID As String)
            sName = Name
            iID = ID
        End Sub

        Public Property Name() As String
            Get
                Return sName
            End Get
            Set(value As String)
                sName = value
            End Set
        End Property

        Public Property ItemData() As String
            Get
                Return iID
            End Get
            Set(value As String)
                iID = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return sName
        End Function
    End Class

#End Region

    Public Delegate Sub FileInfo_ShowRenameBoxEventHandler(ShowBox As Boolean)

#Region " Enum "

    Public Enum ImageSizeStyle
        AutoResize
        AutoCropping
        Stretch
        Center
    End Enum

    Public Enum RowStatus
        List_Ready
        List_InProgress
        List_Done
        List_Error
    End Enum

    Public Enum CanvasStatus
        List_Idle
        List_Busy
    End Enum

    Public Enum Rename_All
        CapitalizeEachWord = 1
        SentenceCase = 2
        LowerCase = 3
        UpperCase = 4
        Numbers = 5
        AddBeforeName = 6
        AddAfterName = 7
        Replace = 8
    End Enum

#End Region

End Class
