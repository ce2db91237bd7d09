Partial Friend Class ConfigForm
    Dim UC As Plugininterface.Entry
    Dim PluginMain As UCCNCplugin

    Sub New(ByVal CallerPluginMain As UCCNCplugin)
        ' CallerPluginMain must not be Nothing, or reading UC throws before InitializeComponent.
        UC = CallerPluginMain.UC
        PluginMain = CallerPluginMain
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
