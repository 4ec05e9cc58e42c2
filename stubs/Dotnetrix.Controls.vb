' Stand-in for the Dotnetrix tab control library, which no package registry serves. The editor
' only needs its tab control and tab page types, which behave as the standard ones here, and the
' appearance type of its TabAppearance field.
Imports System.Windows.Forms

Namespace Dotnetrix.Controls

    Public Class TabControlEX
        Inherits TabControl
    End Class

    Public Class TabPageEX
        Inherits TabPage
    End Class

    Public Enum TabAppearanceEX
        Normal
    End Enum

End Namespace
