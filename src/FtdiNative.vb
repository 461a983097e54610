''' <summary>
''' Exposes entry points of the FTDI D2XX driver library (FTD2XX.DLL), along with status, purge and
''' bit-mode constants. It also keeps one shared device handle and the last status in module fields.
''' Callers open a device to fill ftHandle, pass that handle to each later call, and compare
''' returned status codes with FT_OK.
''' </summary>
Module FtdiNative
    Public Declare Function FT_Open Lib "FTD2XX.DLL" (ByVal iDevice As Short, ByRef ftHandle As Integer) As Integer

    Public Declare Function FT_Close Lib "FTD2XX.DLL" (ByVal ftHandle As Integer) As Integer

    ''' <summary>
    ''' lpBuffer is passed ByRef as a single Byte, so the library gets that byte's address. Callers
    ''' pass the first element of an array, and the library reads or writes up to the requested
    ''' count of bytes from there onward. The actual count comes back through the last argument.
    ''' </summary>
    Public Declare Function FT_Read Lib "FTD2XX.DLL" (ByVal ftHandle As Integer, ByRef lpBuffer As Byte, ByVal dwBytesToRead As Integer, ByRef lpdwBytesReturned As Integer) As Integer

    Public Declare Function FT_Write Lib "FTD2XX.DLL" (ByVal ftHandle As Integer, ByRef lpBuffer As Byte, ByVal dwBytesToWrite As Integer, ByRef lpdwBytesWritten As Integer) As Integer

    Public Declare Function FT_SetBaudRate Lib "FTD2XX.DLL" (ByVal ftHandle As Integer, ByVal dwBaudRate As Integer) As Integer

    Public Declare Function FT_SetTimeouts Lib "FTD2XX.DLL" (ByVal ftHandle As Integer, ByVal dwReadTimeout As Integer, ByVal dwWriteTimeout As Integer) As Integer

    Public Declare Function FT_Purge Lib "FTD2XX.DLL" (ByVal ftHandle As Integer, ByVal dwMask As Integer) As Integer

    Public Declare Function FT_ResetDevice Lib "FTD2XX.DLL" (ByVal ftHandle As Integer) As Integer

    Public Declare Function FT_SetLatencyTimer Lib "FTD2XX.DLL" (ByVal ftHandle As Integer, ByVal ucTimer As Byte) As Integer

    Public Declare Function FT_SetBitMode Lib "FTD2XX.DLL" (ByVal ftHandle As Integer, ByVal ucMask As Byte, ByVal ucMode As Byte) As Integer

    Public Const FT_OK As Integer = 0

    ''' <summary>
    ''' The purge values are bit flags. FT_PURGE_RX Or FT_PURGE_TX gives 1 Or 2 = 3, which clears
    ''' both directions in one FT_Purge call.
    ''' </summary>
    Public Const FT_PURGE_RX As Integer = 1
    Public Const FT_PURGE_TX As Integer = 2

    ''' <summary>
    ''' There is a single module-wide handle and status, so every caller shares whichever device was
    ''' opened last.
    ''' </summary>
    Public ftHandle As Integer
    Public ftStatus As Integer

    '//*-----------------------------------------------------------------------*
    '//* ======== Enumerate of Bitmode ======== 
    '//*-----------------------------------------------------------------------*
    Public Const FT_SETBITMODE_RESET As Integer = 0
    ''' <summary>
    ''' These mode values go in the ucMode argument of FT_SetBitMode and are declared Integer, so
    ''' they are narrowed to Byte at the call.
    ''' </summary>
    Public Const FT_SETBITMODE_ASYNCHRONOUS_BIT_BANG As Integer = 1
    Public Const FT_SETBITMODE_SYNCHRONOUS_BIT_BANG As Integer = 4

End Module
