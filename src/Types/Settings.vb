' Groups window and network settings, with the constructor creating both so neither starts as
' Nothing.
Namespace Types
    <Serializable()> _
    Public Class Settings

        Public Sub New()
            WindowMetrics = New SettingsClasses.WindowMetrics()
            Network = New SettingsClasses.Network()
        End Sub

        Public WindowMetrics As SettingsClasses.WindowMetrics
        Public Network As SettingsClasses.Network

    End Class
End Namespace
