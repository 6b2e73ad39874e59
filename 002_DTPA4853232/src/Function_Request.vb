''' <summary>
''' What the viewer's request frame carries: the function code and the first register address.
''' </summary>
Public Module Function_Request

    ''' <summary>
    ''' Function 03h, read registers.
    ''' </summary>
    Public Const _03H As Byte = &H3

    ''' <summary>
    ''' The first register of a frame; the later requests count on from address 0.
    ''' </summary>
    Public Const Base_Address_DTPH_REQUEST As UShort = &H0

End Module
