' Stand-in: System.Windows.Forms.HighDpiMode does not exist in net48. My/Application.Designer.vb
' only names the type for its ApplyHighDpiModeEventArgs property; no member is read.
Namespace System.Windows.Forms
    Public Enum HighDpiMode
        SystemAware
    End Enum
End Namespace
