' Stands in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit), which no registry here serves:
' plain System.Windows.Forms parts with only the members that src/ uses. See README.md.
Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteMode
        ProfessionalSystem
    End Enum

    Public Enum PaletteBackStyle
        InputControlItemInactive
    End Enum

    Public Enum PaletteBorderStyle
        InputControlProfessional
    End Enum

    Public Enum ButtonStyle
        LowProfile
        BreadCrumb
        ListItem
    End Enum

    Public Enum TaskDialogButtons
        None
    End Enum

    Public Class KryptonForm
        Inherits Form
        ''' <summary>
        ''' Only stored here: the form keeps the plain Windows Forms look, whereas Krypton applies
        ''' the palette.
        ''' </summary>
        Public Property PaletteMode As PaletteMode
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize
        Public Property PaletteMode As PaletteMode
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A list box whose ItemStyle sets the height of its entries: ListItem gives large ones.</summary>
    Public Class KryptonListBox
        Inherits ListBox
        Private _itemStyle As ButtonStyle
        Public Property BackStyle As PaletteBackStyle
        Public Shadows Property BorderStyle As PaletteBorderStyle
        Public Property PaletteMode As PaletteMode

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
            ' Fills the bounds that it is given, not a whole number of rows.
            IntegralHeight = False
            ItemStyle = ButtonStyle.LowProfile
        End Sub

        Public Property ItemStyle As ButtonStyle
            Get
                Return _itemStyle
            End Get
            Set(ByVal value As ButtonStyle)
                _itemStyle = value
                ItemHeight = If(value = ButtonStyle.ListItem, 32, 18)
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), Font, e.Bounds, e.ForeColor, TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    Public Class KryptonContextMenuItemBase
        Inherits Component
    End Class

    Public Class KryptonContextMenuHeading
        Inherits KryptonContextMenuItemBase
        Public Property Text As String
        Public Property ExtraText As String
    End Class

    Public Class KryptonContextMenuItems
        Inherits KryptonContextMenuItemBase
        Public ReadOnly Property Items As New List(Of KryptonContextMenuItemBase)
        Public Property ImageColumn As Boolean
    End Class

    Public Class KryptonContextMenuItem
        Inherits KryptonContextMenuItemBase
        Public Property Text As String
        Public Event Click As EventHandler

        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>Shows the texts of its items as a menu; choosing one raises that item's Click.</summary>
    Public Class KryptonContextMenu
        Inherits Component
        Public ReadOnly Property Items As New List(Of KryptonContextMenuItemBase)
        Public Property PaletteMode As PaletteMode

        Public Function Show(ByVal caller As Object, ByVal screenPt As Point) As Boolean
            Dim menu As New ContextMenuStrip()
            ' Only items inside a KryptonContextMenuItems group become entries, so a
            ' KryptonContextMenuHeading shows nothing in this stub and ImageColumn is ignored,
            ' unlike Krypton, which draws headings.
            For Each group In Items.OfType(Of KryptonContextMenuItems)()
                For Each item In group.Items.OfType(Of KryptonContextMenuItem)()
                    menu.Items.Add(item.Text, Nothing, Sub() item.PerformClick())
                Next
            Next
            menu.Show(screenPt)
            ' Always True in this stub, whereas Krypton's Show reports whether the menu was
            ' actually displayed.
            Return True
        End Function
    End Class

    Public Class KryptonTaskDialogCommand
        Inherits Component
        Public Property Text As String
        Public Property ExtraText As String
        Public Property Image As Image
        Public Property DialogResult As DialogResult
        Public Event Click As EventHandler

        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' A dialog with the window title, the main instruction, a button for each command and the footer;
    ''' a command's button raises its Click and closes the dialog with its DialogResult.
    ''' </summary>
    Public Class KryptonTaskDialog
        Inherits Component
        Public ReadOnly Property CommandButtons As New List(Of KryptonTaskDialogCommand)
        Public Property CommonButtons As TaskDialogButtons
        Public Property WindowTitle As String
        Public Property MainInstruction As String
        Public Property Content As String
        Public Property FooterText As String
        Public Property FooterHyperlink As String
        Public Property CheckboxText As String
        Public Property DefaultRadioButton As Object
        Public Property Tag As Object

        Public Function ShowDialog() As DialogResult
            Using dialog As New Form With {.Text = WindowTitle, .AutoSize = True, .FormBorderStyle = FormBorderStyle.FixedDialog,
                                           .StartPosition = FormStartPosition.CenterScreen, .MinimizeBox = False, .MaximizeBox = False}
                Dim panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .Padding = New Padding(10)}
                ' Content, CheckboxText, FooterHyperlink, CommonButtons and each command's
                ' ExtraText and Image are ignored in this stub, whereas Krypton's task dialog
                ' shows them.
                panel.Controls.Add(New Label With {.Text = MainInstruction, .AutoSize = True, .Font = New Font(dialog.Font, FontStyle.Bold)})
                For Each taskCommand In CommandButtons
                    Dim button As New Button With {.Text = taskCommand.Text, .Width = 300}
                    AddHandler button.Click, Sub()
                                                 taskCommand.PerformClick()
                                                 dialog.DialogResult = taskCommand.DialogResult
                                             End Sub
                    panel.Controls.Add(button)
                Next
                panel.Controls.Add(New Label With {.Text = FooterText, .AutoSize = True})
                dialog.Controls.Add(panel)
                Return dialog.ShowDialog()
            End Using
        End Function
    End Class

End Namespace
