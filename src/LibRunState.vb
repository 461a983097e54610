''' <summary>
''' The values RunState.State takes. MainForm also sets its own constant 99 when the driver DLL is
''' missing, so DLL_NOT_ACTIVE is fixed. None of them is 9, the value RunState starts with.
''' </summary>
Public Class LibRunState
    Public Const READY As Integer = 0
    Public Const RUNNING As Integer = 1
    Public Const DEVICE_NOT_PRESENT As Integer = 2
    Public Const PASS As Integer = 3
    Public Const FAIL As Integer = 4
    Public Const DLL_NOT_ACTIVE As Integer = 99
End Class
