' Stand-in for NETXP.Controls.TaskPane: task panes and their captioned groups, as Windows Forms panels.
Namespace Controls.TaskPane

    Public Class XPTaskPane
        Inherits Panel
        Public Property ColorTable As NETXP.Library.IColorTable

        ''' <summary>
        ''' The caption colour of the pane's colour table, or of the system's colours when it has none; the
        ''' labels on the pane take it too.
        ''' </summary>
        Public Overrides Property BackColor As Color
            Get
                Return If(ColorTable, NETXP.Library.ColorTables.Dynamic).Colors(0)
            End Get
            Set(ByVal Value As Color)
                MyBase.BackColor = Value
            End Set
        End Property
    End Class

    ''' <summary>A group with its caption (Image and Text) drawn in a band along its top.</summary>
    Public Class XPTaskPaneGroup
        Inherits Panel

        Public Property AllowExpandCollapse As Boolean
        Public Property SpecialTasks As Boolean
        Private varImage As Image

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
            ' The group's body keeps the control colour, not its pane's caption colour.
            BackColor = SystemColors.Control
        End Sub

        Public Property Image As Image
            Get
                Return varImage
            End Get
            Set(ByVal Value As Image)
                varImage = Value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim Caption As New Rectangle(0, 0, Width, Font.Height + 6)
            e.Graphics.FillRectangle(If(SpecialTasks, SystemBrushes.ActiveCaption, SystemBrushes.ControlDark), Caption)
            Dim TextLeft As Integer = 4
            If varImage IsNot Nothing Then
                e.Graphics.DrawImage(varImage, 2, 2, Caption.Height - 4, Caption.Height - 4)
                TextLeft = Caption.Height + 2
            End If
            TextRenderer.DrawText(e.Graphics, Text, Font, New Point(TextLeft, 3), SystemColors.ActiveCaptionText)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub
    End Class

End Namespace
