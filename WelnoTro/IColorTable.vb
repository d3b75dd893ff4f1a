''' <summary>
''' Hands NETXP controls the fixed XP blue colour collection through the IColorTable interface.
''' UpdateControlColors then recolours the main window's panels from either that fixed table or the
''' dynamic theme table.
''' </summary>
Public Class IColorTable
    Implements NETXP.Library.IColorTable

    Private IColors As NETXP.Library.ColorCollection

    Public Sub New()
        ' UpdateControlColors builds three new instances, so this reference ends up pointing to
        ' the last one built.
        InstanceReferences.IColorTableClass = Me
        IColors = NETXP.Library.ColorTables.XPBlue.Colors
    End Sub

    Public Overridable ReadOnly Property Colors() As NETXP.Library.ColorCollection Implements NETXP.Library.IColorTable.Colors
        Get
            Return IColors
        End Get
    End Property

    Public Sub UpdateControlColors()
        Dim Colors As NETXP.Library.ColorCollection
        ' When the theme colour equals 3, the three header and pane controls get this fixed table;
        ' otherwise the panels take the Dynamic colours.
        If NETXP.Library.ColorTables.UXThemeColor = CType(3, NETXP.Library.XPThemeColor) Then
            MainWindowClass.LeftPane.ColorTable = New IColorTable
            MainWindowClass.ItemsHeader.ColorTable = New IColorTable
            MainWindowClass.BrowserHeader.ColorTable = New IColorTable

            Colors = NETXP.Library.ColorTables.XPBlue.Colors
        Else
            Colors = NETXP.Library.ColorTables.Dynamic.Colors
        End If

        MainWindowClass.ChannelsPanel.BackColor = Colors(6)
        MainWindowClass.ChannelsCategoryListPanel.BackColor = Colors(8)
        MainWindowClass.ChannelList.BackColor = Colors(6)

        MainWindowClass.StickyNewsPanel.BackColor = Colors(6)
        MainWindowClass.StickyNewsCategoryList.BackColor = Colors(6)

        MainWindowClass.SearchPanel.BackColor = Colors(6)
    End Sub
End Class
