' Stand-in for System.Windows.Forms.ToolStripComboBox, used by Form1 in its place. Mono's class
' never raises LostFocus: inside a drop-down menu its box gets no focus events. This one raises it
' when the menu that holds it closes after the box was clicked, which is when the user leaves the
' box. A disabled box takes no clicks, so it does not raise it. Mono's menus do not dispose the items
' of their drop-downs, and its class, when finalized after the windows' message loop has ended,
' disposes its box, which then calls that loop and throws; this one is not finalized.
Public Class ToolStripComboBox
    Inherits System.Windows.Forms.ToolStripComboBox

    Public Sub New()
        AddHandler ComboBox.MouseDown, AddressOf BoxEntered
        GC.SuppressFinalize(Me)
    End Sub

    Private Sub BoxEntered(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim menu As ToolStripDropDown = CType(Owner, ToolStripDropDown)
        RemoveHandler menu.Closed, AddressOf BoxLeft
        AddHandler menu.Closed, AddressOf BoxLeft
    End Sub

    Private Sub BoxLeft(ByVal sender As Object, ByVal e As ToolStripDropDownClosedEventArgs)
        RemoveHandler CType(sender, ToolStripDropDown).Closed, AddressOf BoxLeft
        OnLostFocus(EventArgs.Empty)
    End Sub

End Class
