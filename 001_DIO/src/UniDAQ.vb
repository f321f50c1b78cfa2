''' <summary>
''' The program's declarations of the UniDAQ driver, UniDAQ.dll: only what Form1 uses. Each
''' function returns an error code, 0 for none.
''' </summary>
Module UniDAQ
    ''' <summary>Card information; Form1 only declares it.</summary>
    Public Structure IXUD_CARD_INFO
        Public dwSize As UInteger
    End Structure

    ''' <summary>Device information; Form1 only declares it.</summary>
    Public Structure IXUD_DEVICE_INFO
        Public dwSize As UInteger
    End Structure

    Public Declare Function Ixud_DriverInit Lib "UniDAQ.dll" (ByRef wTotalBoards As UShort) As UShort
    Public Declare Function Ixud_DriverClose Lib "UniDAQ.dll" () As UShort
    Public Declare Function Ixud_GetBoardNoByCardID Lib "UniDAQ.dll" (ByRef wBoardNo As UShort, ByVal dwModelNo As UInteger, ByVal wCardID As UShort) As UShort
    Public Declare Function Ixud_WriteDO Lib "UniDAQ.dll" (ByVal wBoardNo As UShort, ByVal wPortNo As UShort, ByVal dwDOVal As UInteger) As UShort
    Public Declare Function Ixud_ReadDI Lib "UniDAQ.dll" (ByVal wBoardNo As UShort, ByVal wPortNo As UShort, ByRef dwDIVal As UInteger) As UShort
End Module
