''' <summary>
''' Global constants and variables
''' </summary>
Public Class GlobalVars

#Region "GUI"
    Public Shared Property PRODUCTIONTEST As Boolean = True
    Public Shared VersionNumber As String = "ver3.2026.08REV02"
#End Region

#Region "Optics Dimensions"
    ''' <summary>
    ''' The DevID values that Wrapper_AccessDevice accepts.
    ''' </summary>
    Public Shared Property V2QSFPID As Byte = 1
    ''' <summary>
    ''' V2SFPID (0) or V2QSFPID (1) lets Wrapper_AccessDevice read or write; on writes only V2SFPID
    ''' lets SFPDevAddress select &amp;HA2.
    ''' </summary>
    Public Shared Property V2SFPID As Byte = 0
    ''' <summary>
    ''' Only V2SFPMEMORYPAGEA0 maps to I2C address &amp;HA0; any other value, V2SFPMEMORYPAGEA2
    ''' included, selects &amp;HA2.
    ''' </summary>
    Public Shared Property V2SFPMEMORYPAGEA0 As Byte = 0
    Public Shared Property V2SFPMEMORYPAGEA2 As Byte = 1
    Public Shared Property V2WRITE As Byte = 1
    Public Shared Property V2READ As Byte = 0

    Public Shared Property AFTER_WRITE_DELAY_MS As Integer = 1000

    Public Shared Property AFTER_READ_DELAY_MS As Integer = 1000
#End Region

    ''' <summary>
    ''' Wrapper_DetectDeviceInserted reads GPIO 5 for DETECT_QSFP and GPIO 3 for DETECT_SFP; any
    ''' other value reports no module.
    ''' </summary>
    Public Shared Property DETECT_QSFP As Byte = 0
    Public Shared Property DETECT_SFP As Byte = 1
End Class
