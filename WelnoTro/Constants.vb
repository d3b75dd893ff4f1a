''' <summary>
''' Where a setting is kept. RegisterWindow passes OpenModeTypes.Registry to SaveSetting.
''' </summary>
Public Class Constants
    Public Enum OpenModeTypes
        Registry
    End Enum
End Class
