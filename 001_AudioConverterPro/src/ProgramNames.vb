' Names the forms use unqualified: the program's name and the separators and log suffixes they share.
Module ProgramNames

    Public ReadOnly Property PrgName As String
        Get
            Return My.Application.Info.ProductName
        End Get
    End Property

    ''' <summary>
    ''' Separator of the equaliser band values (FrmEdit).
    ''' </summary>
    Public Const FrmEditControlChange_EQ_Land As String = " "

End Module

Class TxtGd
    Public Const SpaceChar As String = " "
    Public Const AppendMsg91 As String = " (colour value)"
    Public Const AppendMsg92 As String = " (motion image frame)"
    Public Const AppendMsg93 As String = " (motion image timer)"
End Class

Class Dg
    Public Const C1 As String = "ColorA"
    Public Const C2 As String = "ColorB"
    Public Const E36 As String = "'{0}' is not a pair of colours."
End Class
