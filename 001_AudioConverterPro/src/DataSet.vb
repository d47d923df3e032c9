Imports System.ComponentModel

''' <summary>
''' The preset tables, read and written as XML by DataMod.OpenPreset/SavePreset. All columns hold
''' text (default ""). Preset: format presets (FrmFormatSetting). DeviceList: devices and formats
''' (FrmSearch), each with the Maker, DeviceType and format (FormatImage) of its presets.
''' AudioEQ: equalizer presets (FrmEdit); its ten band columns, in the order of TrackBar_EQ_1..10,
''' are read as numbers through the typed rows, DataSet.AudioEQ(i).EQ1 .. EQ10.
''' </summary>
<DesignerCategory("code"), ToolboxItem(True)>
Public Class DataSet
    Inherits System.Data.DataSet

    Public Sub New()
        DataSetName = "DataSet"
        Tables.Add(NewTable(New DataTable("Preset"), "Title", "FormatImage", "Maker", "DeviceType", "FileExtension", "Codec", "Channel",
                            "SampleRate", "BitRateAmplifier", "BitRate", "BitSize", "Vidcodec", "Width", "Height", "fps", "SizeMB",
                            "Image", "ID", "Priority", "Display", "Original", "Custom"))
        Tables.Add(NewTable(New DataTable("DeviceList"), "DeviceID", "Name", "DeviceIcon", "SearchData", "Maker", "DeviceType", "FormatImage"))
        Tables.Add(New AudioEQDataTable())
    End Sub

    ' Tables are looked up by name, so the property stays right after Clone or Reset.
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
    Public ReadOnly Property AudioEQ As AudioEQDataTable
        Get
            Return CType(Tables("AudioEQ"), AudioEQDataTable)
        End Get
    End Property

    Private Shared Function NewTable(table As DataTable, ParamArray columnNames() As String) As DataTable
        For Each name As String In columnNames
            table.Columns.Add(name, GetType(String)).DefaultValue = ""
        Next
        Return table
    End Function

    Public Class AudioEQDataTable
        Inherits DataTable

        Friend Shared ReadOnly BandColumns() As String = {"BassN", "Bass_Low", "Bass_Middle", "Bass_High", "Mid_Low", "MidN", "Mid_High", "Treble_Low", "Treble_Middle", "Treble_High"}

        Public Sub New()
            TableName = "AudioEQ"
            NewTable(Me, "Preset_Name", "Type", "Used By User")
            NewTable(Me, BandColumns)
            ' Keyed by name, so the user's file (the whole table) merges over the shipped presets.
            PrimaryKey = {Columns("Preset_Name")}
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As AudioEQRow
            Get
                Return CType(Rows(index), AudioEQRow)
            End Get
        End Property

        Public Sub AddAudioEQRow(row As AudioEQRow)
            Rows.Add(row)
        End Sub

        Protected Overrides Function CreateInstance() As DataTable
            Return New AudioEQDataTable()
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(AudioEQRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New AudioEQRow(builder)
        End Function
    End Class

    Public Class AudioEQRow
        Inherits DataRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ' Band n of 1..10 as a number; empty text counts as 0.
        Private Function Band(n As Integer) As Integer
            Return CInt(Val(Me(AudioEQDataTable.BandColumns(n - 1)).ToString()))
        End Function

        Public ReadOnly Property EQ1 As Integer
            Get
                Return Band(1)
            End Get
        End Property
        Public ReadOnly Property EQ2 As Integer
            Get
                Return Band(2)
            End Get
        End Property
        Public ReadOnly Property EQ3 As Integer
            Get
                Return Band(3)
            End Get
        End Property
        Public ReadOnly Property EQ4 As Integer
            Get
                Return Band(4)
            End Get
        End Property
        Public ReadOnly Property EQ5 As Integer
            Get
                Return Band(5)
            End Get
        End Property
        Public ReadOnly Property EQ6 As Integer
            Get
                Return Band(6)
            End Get
        End Property
        Public ReadOnly Property EQ7 As Integer
            Get
                Return Band(7)
            End Get
        End Property
        Public ReadOnly Property EQ8 As Integer
            Get
                Return Band(8)
            End Get
        End Property
        Public ReadOnly Property EQ9 As Integer
            Get
                Return Band(9)
            End Get
        End Property
        Public ReadOnly Property EQ10 As Integer
            Get
                Return Band(10)
            End Get
        End Property
    End Class
End Class
