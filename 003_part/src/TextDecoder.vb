''' <summary>
''' Stand-in. The program keeps its own texts encoded, and Decode turns a key into its text. Nothing
''' is decoded here: Decode returns String.Empty for every key.
''' </summary>
Public NotInheritable Class TextDecoder

    Public Shared Function Decode(ByVal key As Integer) As String
        Return String.Empty
    End Function

End Class
