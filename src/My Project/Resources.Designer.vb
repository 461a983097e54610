Namespace My.Resources

    ''' <summary>
    ''' The five text tables of the DETAIL and Verify Result grids: a header line, then one line per
    ''' byte of "No. [tab] function [tab] Bin [tab] Hex [tab] Asc".
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("SPDPGM2.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>Bytes 0-127, Base Configuration.</summary>
        Friend ReadOnly Property SpdBasic() As String
            Get
                Return ResourceManager.GetString("SpdBasic")
            End Get
        End Property

        ''' <summary>Bytes 128-255, Module Specific.</summary>
        Friend ReadOnly Property SpdMod() As String
            Get
                Return ResourceManager.GetString("SpdMod")
            End Get
        End Property

        ''' <summary>Bytes 256-319, Extended Function.</summary>
        Friend ReadOnly Property SpdExt() As String
            Get
                Return ResourceManager.GetString("SpdExt")
            End Get
        End Property

        ''' <summary>Bytes 320-383, Manufacturing.</summary>
        Friend ReadOnly Property SpdInfo() As String
            Get
                Return ResourceManager.GetString("SpdInfo")
            End Get
        End Property

        ''' <summary>Bytes 384-511, End User Programmable (XMP).</summary>
        Friend ReadOnly Property SpdUser() As String
            Get
                Return ResourceManager.GetString("SpdUser")
            End Get
        End Property
    End Module
End Namespace
