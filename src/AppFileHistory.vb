''' <summary>
''' The file-history side of the settings: it applies a name/value pair the same way AppData does.
''' </summary>
Public Class AppFileHistory
    Inherits AppData

    Public Sub saveFileHistorySettingsToPropertiesOnly(ByVal attributeName As String, ByVal attributeValue As String)
        saveAppSettingsToPropertiesOnly(attributeName, attributeValue)
    End Sub
End Class
