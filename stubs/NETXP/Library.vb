' Stand-in for NETXP.Library's colour tables: the colours that the task panes and panels use.
Namespace Library

    Public Interface IColorTable
        ReadOnly Property Colors As ColorCollection
    End Interface

    Public Enum XPThemeColor
        None
        Blue
        OliveGreen
        Silver
    End Enum

    ''' <summary>A table's colours, by number.</summary>
    Public Class ColorCollection
        Private ReadOnly Values As Color()

        Friend Sub New(ByVal Values As Color())
            Me.Values = Values
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Color
            Get
                Return Values(Index)
            End Get
        End Property
    End Class

    Public Class ColorTable
        Implements IColorTable

        Private ReadOnly varColors As ColorCollection

        Friend Sub New(ByVal Colors As ColorCollection)
            varColors = Colors
        End Sub

        Public ReadOnly Property Colors As ColorCollection Implements IColorTable.Colors
            Get
                Return varColors
            End Get
        End Property
    End Class

    Public Class ColorTables

        ''' <summary>Windows XP's blue theme: task pane backgrounds, captions, borders and text.</summary>
        Public Shared ReadOnly XPBlue As New ColorTable(New ColorCollection(New Color() {
            Color.FromArgb(123, 162, 231), Color.FromArgb(99, 117, 214), Color.White, Color.FromArgb(198, 211, 247),
            Color.FromArgb(33, 93, 198), Color.FromArgb(66, 142, 255), Color.FromArgb(214, 223, 247), Color.FromArgb(255, 255, 255),
            Color.FromArgb(239, 243, 255), Color.FromArgb(0, 60, 165), Color.FromArgb(49, 106, 197), Color.FromArgb(16, 64, 140)}))

        ''' <summary>The same places taken from the system's colours.</summary>
        Public Shared ReadOnly Dynamic As New ColorTable(New ColorCollection(New Color() {
            SystemColors.ActiveCaption, SystemColors.GradientActiveCaption, SystemColors.ActiveCaptionText, SystemColors.Control,
            SystemColors.Highlight, SystemColors.HotTrack, SystemColors.Window, SystemColors.Window,
            SystemColors.ControlLightLight, SystemColors.ControlText, SystemColors.Highlight, SystemColors.WindowText}))

        ''' <summary>The theme in use; there is no visual style here.</summary>
        Public Shared ReadOnly Property UXThemeColor As XPThemeColor
            Get
                Return XPThemeColor.None
            End Get
        End Property
    End Class

End Namespace
