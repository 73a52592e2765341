Module module2
    ''' <summary>
    ''' Holds two 32-bit integer coordinates, x then y, in declaration order.
    ''' </summary>
    Structure POINTAPI
        Dim x As Integer
        Dim y As Integer
    End Structure
    ''' <summary>
    ''' Public module fields exist as one program-wide copy, shared by all code.
    ''' </summary>
    Public DataLen As Integer
    Public DataBuf1() As Short
    Public DataBuf2() As Short
    Public Const NO_ERROR As Short = 0
    Public yoff As Single 'from tek
    Public ymult As Single
    Public yzero As Single
    Public xincr As Single
    Public pt_off As Short 'to tek
    Public ch As String
End Module
