Imports System.Windows.Forms

Public Class CustomMenuStripRenderer
    Inherits ToolStripProfessionalRenderer

    Public Sub New()
    End Sub

    Public Sub New(table As ProfessionalColorTable)
        MyBase.New(table)
    End Sub

    Protected Overrides Sub OnRenderItemText(e As ToolStripItemTextRenderEventArgs)
        ' Clearing HidePrefix makes the access-key underline from an ampersand in item text always
        ' drawn, instead of only when keyboard cues are shown.
        e.TextFormat = e.TextFormat And Not TextFormatFlags.HidePrefix
        MyBase.OnRenderItemText(e)
    End Sub
End Class
