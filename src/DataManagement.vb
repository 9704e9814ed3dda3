''' <summary>
''' Holds program-wide shared variables; the strings start empty and the counter starts at zero.
''' </summary>
Module DataManagement

    Public RegisterMemo As String = ""
    Public countertime As Integer = 0
    Public errValue As String = ""

    Public BufferCharCOM As String = ""
    Public BufferHexCOM As String = ""

End Module
