' Stand-in for the Krypton Toolkit colour button and its tool-strip menu item, which NuGet does
' not serve. Only the members the program uses: SelectedColor, KryptonColorButtonControl, and a
' colour dialog on click.

Namespace Global.ComponentFactory.Krypton.Toolkit

    Public Class KryptonColorButton
        Inherits System.Windows.Forms.Button

        Private _selectedColor As System.Drawing.Color = System.Drawing.Color.Empty

        Public Property SelectedColor As System.Drawing.Color
            Get
                Return _selectedColor
            End Get
            Set(value As System.Drawing.Color)
                _selectedColor = value
                BackColor = If(value.IsEmpty, System.Drawing.SystemColors.Control, value)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As System.EventArgs)
            ' Each click opens the standard Windows colour dialog in this stub, whereas the
            ' Krypton button offers its colours from a drop-down menu.
            Using picker As New System.Windows.Forms.ColorDialog
                picker.Color = _selectedColor
                If picker.ShowDialog() = System.Windows.Forms.DialogResult.OK Then SelectedColor = picker.Color
            End Using
            MyBase.OnClick(e)
        End Sub
    End Class

End Namespace

Namespace Global.AC.ExtendedRenderer.Toolkit

    Public Class KryptonColorButtonToolStripMenuItem
        Inherits System.Windows.Forms.ToolStripMenuItem

        Public ReadOnly Property KryptonColorButtonControl As New ComponentFactory.Krypton.Toolkit.KryptonColorButton

        Protected Overrides Sub OnClick(e As System.EventArgs)
            KryptonColorButtonControl.PerformClick()
            Image = Nothing
            BackColor = KryptonColorButtonControl.BackColor
            MyBase.OnClick(e)
        End Sub
    End Class

End Namespace
