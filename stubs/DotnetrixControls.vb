'' Stand-in for the Dotnetrix.Controls library (the tab control and tab pages of the settings page):
'' the plain Windows Forms tab control and tab page.
Namespace Dotnetrix.Controls

    Public Class TabControlEX
        Inherits TabControl
    End Class

    Public Class TabPageEX
        Inherits TabPage
    End Class

End Namespace
