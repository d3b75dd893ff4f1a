' Stand-in for NETXP.Controls.Bars: command bars and their items on Windows Forms' ToolStrip.
' Each item wraps one ToolStripItem, which its list places in the owning strip or drop-down.
Imports System.Collections.ObjectModel

Namespace Controls.Bars

    Public Enum CommandBarStyle
        ToolBar
        Menu
    End Enum

    Public Enum ButtonItemCheckType
        Normal
        OptionGroup
    End Enum

    ''' <summary>The items of a bar, a menu or a drop-down, kept in step with its ToolStrip items.</summary>
    Public Class CommandBarItemCollection
        Inherits Collection(Of CommandBarItem)

        Private ReadOnly Target As ToolStripItemCollection

        Friend Sub New(ByVal Target As ToolStripItemCollection)
            Me.Target = Target
        End Sub

        Public Sub AddRange(ByVal Items As CommandBarItem())
            For Each Item As CommandBarItem In Items
                Add(Item)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal Index As Integer, ByVal Item As CommandBarItem)
            MyBase.InsertItem(Index, Item)
            Target.Insert(Index, Item.ToolItem)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal Index As Integer)
            Target.Remove(Me(Index).ToolItem)
            MyBase.RemoveItem(Index)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each Item As CommandBarItem In Me
                Target.Remove(Item.ToolItem)
            Next
            MyBase.ClearItems()
        End Sub

        Protected Overrides Sub SetItem(ByVal Index As Integer, ByVal Item As CommandBarItem)
            RemoveItem(Index)
            InsertItem(Index, Item)
        End Sub
    End Class

    Public MustInherit Class CommandBarItem
        Inherits Component

        Friend ReadOnly ToolItem As ToolStripItem

        Protected Sub New(ByVal ToolItem As ToolStripItem)
            Me.ToolItem = ToolItem
        End Sub

        Public Overridable Property Text As String
            Get
                Return ToolItem.Text
            End Get
            Set(ByVal Value As String)
                ToolItem.Text = Value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return ToolItem.Enabled
            End Get
            Set(ByVal Value As Boolean)
                ToolItem.Enabled = Value
            End Set
        End Property

        ''' <summary>Whether the item is shown where its menu or bar shows.</summary>
        Public Property Visible As Boolean
            Get
                Return ToolItem.Available
            End Get
            Set(ByVal Value As Boolean)
                ToolItem.Available = Value
            End Set
        End Property

        Public Property Tag As Object
    End Class

    Public Class CommandBarSeparatorItem
        Inherits CommandBarItem
        Public Sub New()
            MyBase.New(New ToolStripSeparator)
        End Sub
    End Class

    Public Class CommandBarLabelItem
        Inherits CommandBarItem
        Public Sub New()
            MyBase.New(New ToolStripLabel)
        End Sub
    End Class

    Public Class CommandBarButtonItem
        Inherits CommandBarItem

        Public Event Click As EventHandler
        ''' <summary>Raised before the item's drop-down or sub-menu opens.</summary>
        Public Event DropDown As CancelEventHandler

        Public ReadOnly Items As CommandBarItemCollection
        Public Property CheckType As ButtonItemCheckType
        Private varShowText As Boolean = True

        Public Sub New()
            MyBase.New(New ButtonMenuItem)
            Items = New CommandBarItemCollection(MenuItem.DropDownItems)
            AddHandler MenuItem.Click, Sub(sender, e) RaiseEvent Click(Me, e)
            AddHandler MenuItem.DropDownOpening, Sub(sender, e) RaiseEvent DropDown(Me, New CancelEventArgs)
        End Sub

        Private ReadOnly Property MenuItem As ToolStripMenuItem
            Get
                Return CType(ToolItem, ToolStripMenuItem)
            End Get
        End Property

        Public Property Image As Image
            Get
                Return ToolItem.Image
            End Get
            Set(ByVal Value As Image)
                ToolItem.Image = Value
            End Set
        End Property

        ''' <summary>False shows a toolbar button by its image alone.</summary>
        Public Property ShowText As Boolean
            Get
                Return varShowText
            End Get
            Set(ByVal Value As Boolean)
                varShowText = Value
                ToolItem.DisplayStyle = If(Value, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Image)
            End Set
        End Property

        Public Property Shortcut As Shortcut
            Get
                Return CType(MenuItem.ShortcutKeys, Shortcut)
            End Get
            Set(ByVal Value As Shortcut)
                MenuItem.ShortcutKeys = CType(Value, Keys)
                ' Mono takes up the shortcut of an item in a closed menu only when the item is placed.
                If MenuItem.Owner IsNot Nothing Then MenuItem.Owner.Items.Insert(MenuItem.Owner.Items.IndexOf(MenuItem), MenuItem)
            End Set
        End Property

        Public Property Checked As Boolean
            Get
                Return MenuItem.Checked
            End Get
            Set(ByVal Value As Boolean)
                MenuItem.Checked = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The menu item behind a CommandBarButtonItem. On a toolbar, a button with a drop-down is two targets:
    ''' the button raises Click, the arrow at its right opens the drop-down; a checked button is drawn
    ''' pressed. Its shortcut runs only while the item is shown.
    ''' </summary>
    Friend Class ButtonMenuItem
        Inherits ToolStripMenuItem

        Private Const ArrowWidth As Integer = 10
        Private ArrowPressed As Boolean

        Private ReadOnly Property OnToolBar As Boolean
            Get
                Return TypeOf Owner Is CommandBar AndAlso CType(Owner, CommandBar).Style = CommandBarStyle.ToolBar
            End Get
        End Property

        Private ReadOnly Property HasArrow As Boolean
            Get
                Return OnToolBar AndAlso HasDropDownItems
            End Get
        End Property

        Public Overrides Function GetPreferredSize(ByVal constrainingSize As Size) As Size
            Return MyBase.GetPreferredSize(constrainingSize) + New Size(If(HasArrow, ArrowWidth, 0), 0)
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            ' Mono hands on the point in the bar's coordinates.
            ArrowPressed = HasArrow AndAlso e.X >= Bounds.Right - ArrowWidth
            If ArrowPressed OrElse Not HasArrow Then MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If Not ArrowPressed Then MyBase.OnClick(e)
            ArrowPressed = False
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef m As Message, ByVal keyData As Keys) As Boolean
            Return Available AndAlso MyBase.ProcessCmdKey(m, keyData)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If OnToolBar AndAlso Checked Then
                e.Graphics.FillRectangle(SystemBrushes.ControlLightLight, New Rectangle(Point.Empty, Size))
                ControlPaint.DrawBorder3D(e.Graphics, New Rectangle(Point.Empty, Size), Border3DStyle.Sunken)
            End If
            MyBase.OnPaint(e)
            If HasArrow Then Owner.Renderer.DrawArrow(New ToolStripArrowRenderEventArgs(e.Graphics, Me, New Rectangle(Width - ArrowWidth, 0, ArrowWidth, Height), ForeColor, ArrowDirection.Down))
        End Sub
    End Class

    Public Class CommandBarComboItem
        Inherits CommandBarItem

        ''' <summary>Raised when the user picks an entry or presses Enter in the box.</summary>
        Public Event Click As EventHandler

        Public Sub New()
            MyBase.New(New ToolStripComboBox)
            ' Mono's ToolStripControlHost disposes its control even from its finalizer, which then
            ' throws and ends the process; the host is disposed with its bar instead.
            GC.SuppressFinalize(ToolItem)
            AddHandler Combo.SelectionChangeCommitted, Sub(sender, e) RaiseEvent Click(Me, e)
            AddHandler Combo.KeyDown, Sub(sender, e)
                                          If e.KeyCode = Keys.Enter Then RaiseEvent Click(Me, e)
                                      End Sub
        End Sub

        Public ReadOnly Property Combo As ComboBox
            Get
                Return CType(ToolItem, ToolStripComboBox).ComboBox
            End Get
        End Property

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return Combo.Items
            End Get
        End Property

        Public Property ComboText As String
            Get
                Return Combo.Text
            End Get
            Set(ByVal Value As String)
                Combo.Text = Value
            End Set
        End Property

        Public Property Style As ComboBoxStyle
            Get
                Return Combo.DropDownStyle
            End Get
            Set(ByVal Value As ComboBoxStyle)
                Combo.DropDownStyle = Value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return ToolItem.Width
            End Get
            Set(ByVal Value As Integer)
                ToolItem.Width = Value
            End Set
        End Property
    End Class

    Public Class CommandBarMargins
        Public Left, Top, Right, Bottom As Integer
    End Class

    ''' <summary>A menu bar or toolbar, placed by the designer inside a CommandBarDock.</summary>
    Public Class CommandBar
        Inherits ToolStrip
        Implements ISupportInitialize

        Public Shadows ReadOnly Items As CommandBarItemCollection
        Public ReadOnly Margins As New CommandBarMargins
        Public Property AllowClose As Boolean
        Public Property AllowTearOff As Boolean
        Public Property CustomizeText As String
        Public Property EnableCustomize As Boolean
        Public Property ID As Integer
        Public Property Position As Integer
        Public Property RowNumber As Integer
        Private varStyle As CommandBarStyle
        Private varFullRow As Boolean

        Public Sub New()
            MyBase.New()
            Items = New CommandBarItemCollection(MyBase.Items)
            Dock = DockStyle.None
            GripStyle = ToolStripGripStyle.Hidden
        End Sub

        Public Property Style As CommandBarStyle
            Get
                Return varStyle
            End Get
            Set(ByVal Value As CommandBarStyle)
                varStyle = Value
            End Set
        End Property

        ''' <summary>True stretches the bar over its dock's width.</summary>
        Public Property FullRow As Boolean
            Get
                Return varFullRow
            End Get
            Set(ByVal Value As Boolean)
                varFullRow = Value
                Anchor = If(Value, AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right, AnchorStyles.Top Or AnchorStyles.Left)
            End Set
        End Property

        ''' <summary>Whether the bar is set to show, while its form is shown or not.</summary>
        Friend Shown As Boolean = True

        Protected Overrides Sub SetVisibleCore(ByVal Value As Boolean)
            Shown = Value
            MyBase.SetVisibleCore(Value)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    ''' <summary>
    ''' The container along one side of the form that holds the bars. Mono gives a docked panel at
    ''' least a pixel, so a dock is hidden until a bar is added to it, and an empty one takes no room.
    ''' </summary>
    Public Class CommandBarDock
        Inherits Panel
        Public Property Manager As CommandBarManager

        Public Sub New()
            Visible = False
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            Visible = True
        End Sub

        ''' <summary>
        ''' Puts the shown bars of each row side by side in the order of their Position, below the rows
        ''' before it; the dock is as high as those rows.
        ''' </summary>
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim Top As Integer = 0
            For Each Row In Controls.OfType(Of CommandBar)().Where(Function(Bar) Bar.Shown).GroupBy(Function(Bar) Bar.RowNumber).OrderBy(Function(Bars) Bars.Key)
                Dim Left As Integer = 0
                For Each Bar As CommandBar In Row.OrderBy(Function(Placed) Placed.Position)
                    Bar.Location = New Point(Left, Top)
                    Left += Bar.Width
                Next
                Top += Row.Max(Function(Bar) Bar.Height)
            Next
            Height = Top
        End Sub
    End Class

    ''' <summary>Docks its four CommandBarDocks to the sides of the form.</summary>
    Public Class CommandBarManager
        Inherits Component

        Public Property Form As Form
        Private Docks(3) As CommandBarDock

        Private Function Place(ByVal Side As Integer, ByVal Dock As CommandBarDock, ByVal Style As DockStyle) As CommandBarDock
            Docks(Side) = Dock
            If Dock IsNot Nothing Then Dock.Dock = Style
            Return Dock
        End Function

        Public Property TopDock As CommandBarDock
            Get
                Return Docks(0)
            End Get
            Set(ByVal Value As CommandBarDock)
                Place(0, Value, DockStyle.Top)
            End Set
        End Property

        Public Property BottomDock As CommandBarDock
            Get
                Return Docks(1)
            End Get
            Set(ByVal Value As CommandBarDock)
                Place(1, Value, DockStyle.Bottom)
            End Set
        End Property

        Public Property LeftDock As CommandBarDock
            Get
                Return Docks(2)
            End Get
            Set(ByVal Value As CommandBarDock)
                Place(2, Value, DockStyle.Left)
            End Set
        End Property

        Public Property RightDock As CommandBarDock
            Get
                Return Docks(3)
            End Get
            Set(ByVal Value As CommandBarDock)
                Place(3, Value, DockStyle.Right)
            End Set
        End Property
    End Class

    Public Class CommandContextMenu
        Inherits ContextMenuStrip

        Public Shadows ReadOnly Items As CommandBarItemCollection

        Public Sub New()
            MyBase.New()
            Items = New CommandBarItemCollection(MyBase.Items)
        End Sub
    End Class

    ''' <summary>A status bar that draws its ProgressPanels.</summary>
    Public Class StatusBar
        Inherits System.Windows.Forms.StatusBar

        Protected Overrides Sub OnDrawItem(ByVal e As StatusBarDrawItemEventArgs)
            Dim Progress As ProgressPanel = TryCast(e.Panel, ProgressPanel)
            If Progress IsNot Nothing AndAlso Progress.Maximum > Progress.Minimum Then
                Dim Share As Double = (Progress.Value - Progress.Minimum) / (Progress.Maximum - Progress.Minimum)
                Dim Bar As Rectangle = e.Bounds
                Bar.Width = CInt(Bar.Width * Math.Max(0, Math.Min(1, Share)))
                e.Graphics.FillRectangle(SystemBrushes.Highlight, Bar)
            End If
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    ''' <summary>A status bar panel that shows Value between Minimum and Maximum as a bar.</summary>
    Public Class ProgressPanel
        Inherits StatusBarPanel

        Public Property Minimum As Integer
        Public Property Maximum As Integer
        Private varValue As Integer

        Public Property Value As Integer
            Get
                Return varValue
            End Get
            Set(ByVal NewValue As Integer)
                varValue = NewValue
                If Parent IsNot Nothing Then Parent.Invalidate()
            End Set
        End Property
    End Class

End Namespace
