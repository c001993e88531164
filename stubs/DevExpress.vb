' Stand-in for DevExpress WinForms (XtraEditors.XtraForm, XtraBars bar items, PopupMenu, BarManager): the members EasyDesktop uses, on plain WinForms.
Imports System.ComponentModel

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public Property BackColor2 As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public ReadOnly Property Options As New AppearanceOptions
    End Class
End Namespace

Namespace DevExpress.Utils.Drawing
    Public Enum ItemHorizontalAlignment
        Center
    End Enum
    Public Enum ItemVerticalAlignment
        Center
    End Enum
End Namespace

Namespace DevExpress.LookAndFeel
    Public Enum LookAndFeelStyle
        UltraFlat
    End Enum

    Public Class UserLookAndFeel
        Public Property SkinName As String
        Public Property Style As LookAndFeelStyle
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum FormBorderEffect
        [Default]
        Glow
    End Enum

    Public Class XtraForm
        Inherits Form
        ''' <summary>
        ''' Appearance, LookAndFeel and FormBorderEffect are only stored here, and the form paints
        ''' as a plain WinForms Form. DevExpress's XtraForm skins itself from its LookAndFeel and
        ''' draws its border effect.
        ''' </summary>
        Public ReadOnly Property Appearance As New Global.DevExpress.Utils.AppearanceObject
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel
        Public Property FormBorderEffect As FormBorderEffect
    End Class
End Namespace

Namespace DevExpress.XtraBars
    Public Enum BarLinkUserDefines
        None
        PaintStyle
    End Enum

    Public Enum BarItemPaintStyle
        [Default]
        CaptionGlyph
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As BarItem
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarItemImageOptions
        Public Property Image As Image
    End Class

    Public Class BarItemAppearances
        Public ReadOnly Property Normal As New Global.DevExpress.Utils.AppearanceObject
    End Class

    Public Class BarItem
        Inherits Component
        Public Property Caption As String = ""
        Public Property Id As Integer
        Public Property Name As String
        Public Property Enabled As Boolean = True
        Public ReadOnly Property ImageOptions As New BarItemImageOptions
        Public ReadOnly Property ItemAppearance As New BarItemAppearances
        Public Event ItemClick As ItemClickEventHandler

        ' Raises ItemClick as a click on the item does (the popup menu and tests call it).
        Public Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    Public Class BarHeaderItem
        Inherits BarItem
    End Class

    Public Class LinkPersistInfo
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
        ''' <summary>
        ''' The userDefine argument is ignored, and ShowPopup never reads PaintStyle, so each item
        ''' shows its caption and image whatever style is given.
        ''' </summary>
        Public Sub New(userDefine As BarLinkUserDefines, item As BarItem, paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.PaintStyle = paintStyle
        End Sub
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property PaintStyle As BarItemPaintStyle
    End Class

    Public Class BarManagerOptionsLayout
        Public Property AllowAddNewItems As Boolean = True
    End Class

    Public Class BarManagerOptionsStubGlyphs
        Public Property Padding As Padding
    End Class

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property AllowCustomization As Boolean = True
        Public Property AllowGlyphSkinning As Boolean
        Public Property Controller As BarAndDockingController
        Public ReadOnly Property DockControls As New List(Of BarDockControl)
        ''' <summary>
        ''' Every BarManager setting, Form included, is only stored in this stub. Nothing places
        ''' bars or bar dock controls on the form, as DevExpress's BarManager does for the form it
        ''' is given.
        ''' </summary>
        Public Property Form As Control
        Public ReadOnly Property Items As New List(Of BarItem)
        Public Property MaxItemId As Integer
        Public ReadOnly Property OptionsLayout As New BarManagerOptionsLayout
        Public ReadOnly Property OptionsStubGlyphs As New BarManagerOptionsStubGlyphs
        Public Property ShowCloseButton As Boolean
        Public Property ShowScreenTipsInToolbars As Boolean = True
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class BarDockControl
        Inherits Control
        Public Property Manager As BarManager
    End Class

    Public Class BarPropertiesBar
        Public Property DefaultGlyphSize As Size
        Public Property DefaultLargeGlyphSize As Size
    End Class

    Public Class BarAndDockingController
        Inherits Component
        Implements ISupportInitialize
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public ReadOnly Property LookAndFeel As New Global.DevExpress.LookAndFeel.UserLookAndFeel
        Public Property PaintStyleName As String
        Public ReadOnly Property PropertiesBar As New BarPropertiesBar
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class FormAssistant
        Inherits Component
    End Class

    Public Class PopupMenuAppearanceMenu
        Public ReadOnly Property Normal As New Global.DevExpress.Utils.AppearanceObject
        ''' <summary>
        ''' Hovered and Pressed are never read, so an item looks the same under the mouse and when
        ''' pressed. DevExpress applies them to the hot and pressed item.
        ''' </summary>
        Public ReadOnly Property Hovered As New Global.DevExpress.Utils.AppearanceObject
        Public ReadOnly Property Pressed As New Global.DevExpress.Utils.AppearanceObject
    End Class

    Public Class PopupMenuAppearance
        Public ReadOnly Property AppearanceMenu As New PopupMenuAppearanceMenu
        Public ReadOnly Property HeaderItemAppearance As New Global.DevExpress.Utils.AppearanceObject
        Public ReadOnly Property MenuCaption As New Global.DevExpress.Utils.AppearanceObject
    End Class

    Public Class PopupMenuMultiColumnOptions
        Public Property ColumnCount As Integer
        ''' <summary>
        ''' ShowPopup reads only ColumnCount from these options. ShowItemText, LargeImages and the
        ''' two image alignments have no effect here, while DevExpress uses them to hide captions
        ''' and to size and place the images of a multi-column menu.
        ''' </summary>
        Public Property ImageHorizontalAlignment As Global.DevExpress.Utils.Drawing.ItemHorizontalAlignment
        Public Property ImageVerticalAlignment As Global.DevExpress.Utils.Drawing.ItemVerticalAlignment
        Public Property LargeImages As Global.DevExpress.Utils.DefaultBoolean = Global.DevExpress.Utils.DefaultBoolean.Default
        Public Property ShowItemText As Global.DevExpress.Utils.DefaultBoolean = Global.DevExpress.Utils.DefaultBoolean.Default
    End Class

    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize
        Private menu As ToolStripDropDown
        Private cell As Integer

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property Manager As BarManager
        Public ReadOnly Property LinksPersistInfo As New List(Of LinkPersistInfo)
        Public Property MenuCaption As String = ""
        Public Property MultiColumn As Global.DevExpress.Utils.DefaultBoolean = Global.DevExpress.Utils.DefaultBoolean.Default
        Public Property Name As String
        Public Property ShowCaption As Boolean
        Public Property ShowNavigationHeader As Global.DevExpress.Utils.DefaultBoolean = Global.DevExpress.Utils.DefaultBoolean.Default
        Public ReadOnly Property MenuAppearance As New PopupMenuAppearance
        Public ReadOnly Property OptionsMultiColumn As New PopupMenuMultiColumnOptions

        ' Shows the linked items as a context menu (ColumnCount columns when MultiColumn) at the screen point: the caption and header items
        ' as disabled labels, each other item as its Caption and image; a click raises its ItemClick.
        Public Sub ShowPopup(screenPoint As Point)
            If menu IsNot Nothing Then menu.Dispose()
            cell = 0
            Dim columns As Integer = If(MultiColumn = Global.DevExpress.Utils.DefaultBoolean.True, OptionsMultiColumn.ColumnCount, 1)
            If columns > 1 Then
                ' Mono's ContextMenuStrip always stacks its items; the plain drop-down honours the table.
                menu = New ToolStripDropDown()
                menu.LayoutStyle = ToolStripLayoutStyle.Table
                CType(menu.LayoutSettings, TableLayoutSettings).ColumnCount = columns
            Else
                menu = New ContextMenuStrip()
            End If
            menu.SuspendLayout()
            If ShowCaption AndAlso MenuCaption <> "" Then
                AddLabel(MenuCaption, MenuAppearance.MenuCaption, columns)
            End If
            Dim normal = MenuAppearance.AppearanceMenu.Normal
            For Each link In LinksPersistInfo
                Dim item = link.Item
                If item Is Nothing Then Continue For
                If TypeOf item Is BarHeaderItem Then
                    AddLabel(item.Caption, MenuAppearance.HeaderItemAppearance, columns)
                    Continue For
                End If
                Dim mi As New ToolStripMenuItem(item.Caption, item.ImageOptions.Image)
                mi.Enabled = item.Enabled
                Dim look = If(item.ItemAppearance.Normal.Options.UseFont, item.ItemAppearance.Normal, normal)
                If look.Options.UseFont AndAlso look.Font IsNot Nothing Then mi.Font = look.Font
                If item.ItemAppearance.Normal.Options.UseForeColor Then mi.ForeColor = item.ItemAppearance.Normal.ForeColor
                AddHandler mi.Click, Sub() item.PerformClick()
                menu.Items.Add(mi)
                cell += 1
            Next
            menu.ResumeLayout()
            menu.Show(screenPoint)
        End Sub

        ' A label spanning the whole row; Mono's table layout needs it to start a row, so the row is padded first.
        Private Sub AddLabel(text As String, look As Global.DevExpress.Utils.AppearanceObject, columns As Integer)
            Do While columns > 1 AndAlso cell Mod columns <> 0
                menu.Items.Add(New ToolStripLabel(""))
                cell += 1
            Loop
            Dim lbl As New ToolStripLabel(text)
            If look.Options.UseFont AndAlso look.Font IsNot Nothing Then lbl.Font = look.Font
            If look.Options.UseForeColor Then lbl.ForeColor = look.ForeColor
            If look.Options.UseBackColor Then lbl.BackColor = look.BackColor
            If columns > 1 Then CType(menu.LayoutSettings, TableLayoutSettings).SetColumnSpan(lbl, columns)
            menu.Items.Add(lbl)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso menu IsNot Nothing Then menu.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
