Namespace Global.MyDXT
    ''' <summary>The two bytes of a 16-bit value: b0 the low byte, b1 the high byte.</summary>
    Public Structure Sbytes
        Public b0 As Byte
        Public b1 As Byte
    End Structure
End Namespace
