''' <summary>
''' Loads and saves DataSet presets as XML. OpenPreset reads a required main file into the named
''' table, then reads an optional user file into a row-free clone and merges it in. SavePreset
''' writes either the whole DataSet or only the rows that match a filter. Errors are shown in a
''' message box and logged. OpenPreset reports failure, or a missing main file, by returning False.
''' </summary>
Module DataMod
#Region " =>  F: OpenPreset"
    Function OpenPreset(ByVal DataSet As DataSet, ByVal TableName As String, ByVal MainPresetFile As String, ByVal UserPresetFile As String) As Boolean
        Try
            If My.Computer.FileSystem.FileExists(MainPresetFile) Then ' If Found preset file
                DataSet.Tables(TableName).ReadXml(MainPresetFile)
            Else
                MessageBox.Show(MainPresetFile + Module1.Bf(Of String)(1443985332UI) + My.Resources.GlobalString.OpenPreset_FileNotFound, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                LogsForm_Add(MainPresetFile + Module1.Bf(Of String)(2335431392UI), LogsSection.ErrorMsg)
                Return False 'Else Not Found Preset File
            End If

            ' Clone copies the schema without rows, so the user file loads into an empty table of
            ' matching structure.
            Dim NewDataSet As DataSet = DataSet.Clone

            'Open user preset
            If UserPresetFile = "" Then Return True
            ' A missing user folder or user file still counts as success, leaving only the main
            ' preset loaded.
            If My.Computer.FileSystem.DirectoryExists(IO.Path.GetDirectoryName(UserPresetFile)) = False Then Return True

            If My.Computer.FileSystem.FileExists(UserPresetFile) Then ' If Found User preset file
                NewDataSet.Tables(TableName).ReadXml(UserPresetFile)
            Else ' Else Not Found User preset file
                Return True
            End If
            ' If the table has a primary key, user rows with a matching key replace main rows;
            ' otherwise they are appended.
            DataSet.Merge(NewDataSet.Tables(TableName))
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message + Module1.Bi(Of String)(2032262172UI), LogsSection.ErrorMsg)
            Return False
        End Try
    End Function
#End Region
#Region " =>  F: SavePreset"
    ''' <summary>
    '''   _____                   _____               _   
    '''  / ____|                 |  __ \             | |  
    ''' | (___   __ ___   _____  | |__) | __ ___  ___| |_ 
    '''  \___ \ / _` \ \ / / _ \ |  ___/ '__/ _ \/ __| __|
    '''  ____) | (_| |\ V /  __/ | |   | | |  __/\__ \ |_ 
    ''' |_____/ \__,_| \_/ \___| |_|   |_|  \___||___/\__|
    ''' </summary>
    Sub SavePreset(ByVal DataSet As DataSet, ByVal TableName As String, ByVal SaveOnly As String, ByVal PresetFile As String)
        Try
            ' An empty filter writes every table in the DataSet.
            If SaveOnly = "" Then 'Save All Section In Preset
                DataSet.WriteXml(PresetFile)
            Else 'Save Only on Section(Backup Section)
                Dim OutDataSet As DataSet = DataSet.Clone
                ' SaveOnly is a DataTable.Select filter expression, and only the rows it matches
                ' are exported.
                Dim DataRow As DataRow() = DataSet.Tables(TableName).Select(SaveOnly)
                Dim OutDataTable As DataTable = OutDataSet.Tables(TableName)
                For i = 0 To DataRow.Length - 1
                    ' ImportRow copies each row, because a row cannot belong to both the source
                    ' table and the clone's table.
                    OutDataTable.ImportRow(DataRow(i))
                Next
                OutDataTable.WriteXml(PresetFile)
            End If
        Catch ex As Exception

            ' The error is not rethrown, so callers cannot tell that the save failed.
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LogsForm_Add(ex.Message + Module1.Bh(Of String)(107922141UI), LogsSection.ErrorMsg)
        End Try
    End Sub
#End Region

End Module
