' Stand-in for the outside XFormPulse tab control library, which no package registry serves:
' only the members Form1 uses, handing the tab work on to WinForms' own TabControl and TabPage.
Namespace LearnPulse.XFormPulse

    Public Enum XTabAppearance
        Panel
    End Enum

    Public Enum XTabCloseButtonVisibleType
        None
    End Enum

    Public Class XTabControl
        Inherits TabControl

        Public Shadows Property Appearance As XTabAppearance
        Public Property CloseButtonVisibleType As XTabCloseButtonVisibleType
    End Class

    Public Class XTabPage
        Inherits TabPage
    End Class

End Namespace
