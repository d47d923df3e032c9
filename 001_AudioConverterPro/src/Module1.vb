' Stand-in for the module that hides the program's strings and resource names.
' It decodes nothing: every call, Bf_Encrypted_Data too, gives its key back as its digits.
Module Module1

    Public Function bc(Of T)(key As UInteger) As T
        Return DirectCast(CObj(key.ToString()), T)
    End Function

    Public Function bd(Of T)(key As UInteger) As T
        Return DirectCast(CObj(key.ToString()), T)
    End Function

    Public Function be(Of T)(key As UInteger) As T
        Return DirectCast(CObj(key.ToString()), T)
    End Function

    Public Function bf(Of T)(key As UInteger) As T
        Return DirectCast(CObj(key.ToString()), T)
    End Function

    Public Function bg(Of T)(key As UInteger) As T
        Return DirectCast(CObj(key.ToString()), T)
    End Function

    Public Function bh(Of T)(key As UInteger) As T
        Return DirectCast(CObj(key.ToString()), T)
    End Function

    Public Function bi(Of T)(key As UInteger) As T
        Return DirectCast(CObj(key.ToString()), T)
    End Function

    Public Function Bf_Encrypted_Data(key As Long) As String
        Return key.ToString()
    End Function

End Module
