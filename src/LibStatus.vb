''' <summary>
''' Shared fields hold process-wide state that any code reads and writes without an instance.
''' </summary>
Public Class LibStatus
    Public Shared TabPageName As String
    Public Shared VerifyResultStatus As Integer = 0
    Public Shared FileName As String = ""
    Public Shared sdr As Object = Nothing
    Public Shared ExistingText As String = ""


End Class
