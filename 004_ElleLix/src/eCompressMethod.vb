''' <summary>
''' Values start at 1, so an unset variable's 0 matches no method.
''' </summary>
Public Enum eCompressMethod As Byte
    ''' <summary>
    ''' Deflate圧縮
    ''' </summary>
    Deflate = 1
    ''' <summary>
    ''' Gzip圧縮
    ''' </summary>
    Gzip = 2

End Enum
