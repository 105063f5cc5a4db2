' Stands in for the Krypton toolkit's ribbon (ComponentFactory.Krypton.Ribbon), which no registry here
' serves: plain System.Windows.Forms parts with only the members that src/ uses. See README.md.
Imports ComponentFactory.Krypton.Toolkit

Namespace ComponentFactory.Krypton.Ribbon

    Public Enum GroupButtonType
        Push
        Check
    End Enum

    Public Class KryptonRibbonContext
        Inherits Component
        Public Property ContextName As String
        Public Property ContextTitle As String
        Public Property ContextColor As Color
    End Class

    Public Class KryptonRibbonTab
        Inherits Component
        Public Property Text As String
        Public Property ContextName As String
        Public ReadOnly Property Groups As New List(Of KryptonRibbonGroup)
    End Class

    Public Class KryptonRibbonGroup
        Inherits Component
        Public Property TextLine1 As String
        Public ReadOnly Property Items As New List(Of KryptonRibbonGroupContainer)
    End Class

    Public Class KryptonRibbonGroupContainer
        Inherits Component
        Public ReadOnly Property Items As New List(Of KryptonRibbonGroupItem)
    End Class

    Public Class KryptonRibbonGroupTriple
        Inherits KryptonRibbonGroupContainer
    End Class

    Public Class KryptonRibbonGroupLines
        Inherits KryptonRibbonGroupContainer
    End Class

    Public Class KryptonRibbonGroupItem
        Inherits Component
    End Class

    ''' <summary>
    ''' A push button, or with ButtonType Check a toggle button. A click flips Checked first, then raises
    ''' Click; Checked set from code shows at once and raises no Click.
    ''' </summary>
    Public Class KryptonRibbonGroupButton
        Inherits KryptonRibbonGroupItem
        Friend ReadOnly View As New CheckBox With {.Appearance = Appearance.Button, .AutoCheck = False, .AutoSize = True}
        Public Property ButtonType As GroupButtonType
        Public Property ImageLarge As Image
        Public Property ImageSmall As Image
        Public Property TextLine1 As String
        Public Property TextLine2 As String
        Public Event Click As EventHandler

        Public Sub New()
            AddHandler View.Click, Sub() PerformClick()
        End Sub

        Public Property Checked As Boolean
            Get
                Return View.Checked
            End Get
            Set(ByVal value As Boolean)
                View.Checked = value
            End Set
        End Property

        Public Sub PerformClick()
            If ButtonType = GroupButtonType.Check Then Checked = Not Checked
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class RibbonAppButton
        ''' <summary>
        ''' Only stored: nothing in this stub reads it, whereas in Krypton it decides whether the
        ''' application button's menu lists recent documents.
        ''' </summary>
        Public Property AppButtonShowRecentDocs As Boolean
    End Class

    ''' <summary>
    ''' Docked at the top: a row of tab headers over the selected tab's groups. A tab with a ContextName
    ''' shows only while SelectedContext equals it. Clicking a header selects its tab; double-clicking
    ''' one toggles minimised mode, in which the ribbon shrinks to its header row.
    ''' </summary>
    Public Class KryptonRibbon
        Inherits Control
        Implements ISupportInitialize
        Private ReadOnly _headers As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 26}
        Private ReadOnly _body As New Panel With {.Dock = DockStyle.Fill}
        Private _selectedTab As KryptonRibbonTab
        Private _selectedContext As String
        Private _minimized As Boolean
        Private _fullHeight As Integer
        Public Property InDesignHelperMode As Boolean
        ''' <summary>
        ''' PaletteMode is only stored here and the stub keeps the plain Windows Forms look, whereas
        ''' Krypton paints the ribbon with the chosen palette.
        ''' </summary>
        Public Property PaletteMode As PaletteMode
        Public ReadOnly Property RibbonAppButton As New RibbonAppButton
        Public ReadOnly Property RibbonContexts As New List(Of KryptonRibbonContext)
        ''' <summary>
        ''' These are plain lists that send no change notice. The stub lays out tabs and groups only
        ''' in EndInit and when SelectedTab or SelectedContext changes, so tabs or groups added
        ''' later stay unseen until then, whereas Krypton's own collections update the ribbon as
        ''' they change.
        ''' </summary>
        Public ReadOnly Property RibbonTabs As New List(Of KryptonRibbonTab)
        Public Event MinimizedModeChanged As EventHandler

        Public Sub New()
            Dock = DockStyle.Top
            Controls.Add(_body)
            Controls.Add(_headers)
        End Sub

        Public Property SelectedTab As KryptonRibbonTab
            Get
                Return _selectedTab
            End Get
            Set(ByVal value As KryptonRibbonTab)
                If value Is _selectedTab Then Return
                _selectedTab = value
                Rebuild()
            End Set
        End Property

        Public Property SelectedContext As String
            Get
                Return _selectedContext
            End Get
            Set(ByVal value As String)
                If value = _selectedContext Then Return
                _selectedContext = value
                Rebuild()
            End Set
        End Property

        Public Property MinimizedMode As Boolean
            Get
                Return _minimized
            End Get
            Set(ByVal value As Boolean)
                If value = _minimized Then Return
                If value Then _fullHeight = Height
                _minimized = value
                Height = If(value, _headers.Height, _fullHeight)
                RaiseEvent MinimizedModeChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Function IsShown(ByVal ribbonTab As KryptonRibbonTab) As Boolean
            Return String.IsNullOrEmpty(ribbonTab.ContextName) OrElse ribbonTab.ContextName = _selectedContext
        End Function

        ''' <summary>Lays out the headers and the groups again; a hidden selected tab stays selected for when it shows again.</summary>
        Private Sub Rebuild()
            _headers.Controls.Clear()
            _body.Controls.Clear()
            Dim shown = RibbonTabs.Where(AddressOf IsShown).ToList()
            Dim current = If(shown.Contains(_selectedTab), _selectedTab, shown.FirstOrDefault())
            For Each ribbonTab In shown
                Dim header As New Label With {.Text = ribbonTab.Text, .AutoSize = True, .Padding = New Padding(6, 4, 6, 4),
                                              .BackColor = If(ribbonTab Is current, SystemColors.Window, SystemColors.Control)}
                Dim context = RibbonContexts.Find(Function(c) c.ContextName = ribbonTab.ContextName)
                If context IsNot Nothing Then
                    header.Text = context.ContextTitle & ": " & ribbonTab.Text
                    header.BackColor = context.ContextColor
                    header.ForeColor = Color.White
                End If
                AddHandler header.Click, Sub() SelectedTab = ribbonTab
                AddHandler header.DoubleClick, Sub() MinimizedMode = Not MinimizedMode
                _headers.Controls.Add(header)
            Next
            If current Is Nothing Then Return
            Dim boxHeight = If(_minimized, _fullHeight, Height) - _headers.Height
            Dim x = 2
            For Each group In current.Groups
                Dim box As New GroupBox With {.Text = group.TextLine1, .Location = New Point(x, 0), .Height = boxHeight}
                Dim left = 6, top = 18, columnWidth = 0
                For Each button In group.Items.SelectMany(Function(c) c.Items).OfType(Of KryptonRibbonGroupButton)()
                    button.View.Text = (button.TextLine1 & vbLf & button.TextLine2).Trim()
                    Dim size = button.View.PreferredSize
                    If top + size.Height > boxHeight - 4 AndAlso top > 18 Then
                        left += columnWidth + 4
                        top = 18
                        columnWidth = 0
                    End If
                    button.View.Location = New Point(left, top)
                    box.Controls.Add(button.View)
                    top += size.Height + 2
                    columnWidth = Math.Max(columnWidth, size.Width)
                Next
                box.Width = Math.Max(left + columnWidth + 6, TextRenderer.MeasureText(box.Text, box.Font).Width + 16)
                _body.Controls.Add(box)
                x += box.Width + 4
            Next
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Rebuild()
        End Sub
    End Class

End Namespace
