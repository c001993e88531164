' Stand-in for DevComponents.DotNetBar (Bar, ButtonItem and the other bar items, PanelEx, Validator.Highlighter, the enums): the members EasyDesktop uses, on plain WinForms.
' A Bar hosts a MenuStrip; each item shows as one ToolStripItem (its View), kept in step when the program changes Text, Visible, Image or Tooltip.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace DevComponents.DotNetBar
    Public Enum eColorSchemePart
        None = 0
        ItemText = 20
        ItemPressedBorder = 30
        BarDockedBorder = 36
        PanelBackground = 51
        PanelBackground2 = 52
        PanelText = 54
    End Enum
    Public Enum eCornerType
        Square
        Rounded
    End Enum
    Public Enum eBorderSide
        None = 0
        All = 15
    End Enum
    Public Enum eDotNetBarStyle
        Office2003 = 2
        Office2007 = 4
        Office2010 = 5
        StyleManagerControlled = 7
    End Enum
    Public Enum eBackgroundImagePosition
        Stretch = 0
        Center = 1
        TopLeft = 2
        TopRight = 3
        BottomLeft = 4
        BottomRight = 5
        Tile = 7
    End Enum
    Public Enum eMicroChartType
        Bullet
        Pie
    End Enum
    Public Enum eMicroChartTextPosition
        Left = 0
    End Enum
    Public Enum eButtonStyle
        [Default]
        ImageAndText
    End Enum
    Public Enum ePopupAnimation
        ManagerControlled = 0
    End Enum
    Public Enum eTabStripAlignment
        Left = 1
    End Enum
    Public Enum eBarType
        MenuBar = 1
    End Enum
    Public Enum eButtonColor
        OrangeWithBackground = 1
    End Enum
    Public Enum eDoubleClickBarBehavior
        [Default] = 0
    End Enum
    Public Enum eItemAlignment
        Near
        Center
        Far
    End Enum
    Public Enum eMenuVisibility
        VisibleAlways
    End Enum
    Public Enum ePredefinedColorScheme
        Silver2003 = 3
    End Enum
    Public Enum eHotTrackingStyle
        [Default] = 0
    End Enum

    ' Values are WinForms Keys combinations (the designer also casts raw numbers, e.g. 327748 = Alt+Shift+D).
    Public Enum eShortcut
        None = 0
        F1 = Keys.F1 : F2 = Keys.F2 : F3 = Keys.F3 : F4 = Keys.F4 : F5 = Keys.F5 : F6 = Keys.F6
        F7 = Keys.F7 : F8 = Keys.F8 : F9 = Keys.F9 : F10 = Keys.F10 : F11 = Keys.F11 : F12 = Keys.F12
        CtrlA = Keys.Control Or Keys.A : CtrlC = Keys.Control Or Keys.C : CtrlD = Keys.Control Or Keys.D
        CtrlE = Keys.Control Or Keys.E : CtrlF = Keys.Control Or Keys.F : CtrlH = Keys.Control Or Keys.H
        CtrlL = Keys.Control Or Keys.L : CtrlM = Keys.Control Or Keys.M : CtrlN = Keys.Control Or Keys.N
        CtrlO = Keys.Control Or Keys.O : CtrlP = Keys.Control Or Keys.P : CtrlR = Keys.Control Or Keys.R
        CtrlS = Keys.Control Or Keys.S : CtrlU = Keys.Control Or Keys.U : CtrlV = Keys.Control Or Keys.V
        CtrlZ = Keys.Control Or Keys.Z
        CtrlF1 = Keys.Control Or Keys.F1 : CtrlF2 = Keys.Control Or Keys.F2 : CtrlF3 = Keys.Control Or Keys.F3
        CtrlF4 = Keys.Control Or Keys.F4 : CtrlF5 = Keys.Control Or Keys.F5 : CtrlF6 = Keys.Control Or Keys.F6
        CtrlF7 = Keys.Control Or Keys.F7 : CtrlF8 = Keys.Control Or Keys.F8
        CtrlShiftC = Keys.Control Or Keys.Shift Or Keys.C : CtrlShiftD = Keys.Control Or Keys.Shift Or Keys.D
        CtrlShiftF = Keys.Control Or Keys.Shift Or Keys.F : CtrlShiftH = Keys.Control Or Keys.Shift Or Keys.H
        CtrlShiftM = Keys.Control Or Keys.Shift Or Keys.M : CtrlShiftS = Keys.Control Or Keys.Shift Or Keys.S
    End Enum

    Public Class PopupOpenEventArgs
        Inherits EventArgs
    End Class

    ' Items of a Bar (Bar.Items) or of an item (SubItems); adding an item sets its parent and refreshes what shows it.
    Public Class SubItemsCollection
        Inherits Collection(Of BaseItem)
        Private ReadOnly ownerItem As BaseItem, ownerBar As Bar
        Friend Sub New(item As BaseItem, bar As Bar)
            ownerItem = item : ownerBar = bar
        End Sub
        Public Sub AddRange(items As BaseItem())
            For Each it In items
                MyBase.InsertItem(Count, Attach(it))
            Next
            Changed()
        End Sub
        Private Function Attach(it As BaseItem) As BaseItem
            it.Parent = ownerItem : it.OwnerBar = ownerBar
            Return it
        End Function
        Private Sub Changed()
            If ownerBar IsNot Nothing Then ownerBar.ItemsChanged() Else ownerItem.SubItemsChanged()
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BaseItem)
            MyBase.InsertItem(index, Attach(item)) : Changed()
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As BaseItem)
            MyBase.SetItem(index, Attach(item)) : Changed()
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index) : Changed()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : Changed()
        End Sub
    End Class

    Public Class BaseItem
        Inherits Component
        Private _text As String = "", _tooltip As String = "", _visible As Boolean = True, _group As Boolean
        Private _view As ToolStripItem, _sep As ToolStripSeparator

        Public Event Click As EventHandler

        Public Sub New()
            SubItems = New SubItemsCollection(Me, Nothing)
        End Sub

        Public Property Name As String
        Public Property Cursor As Cursor
        Public Property CanCustomize As Boolean = True
        Public Property Stretch As Boolean
        Public ReadOnly Property SubItems As SubItemsCollection
        Public Property Parent As BaseItem
            Get
                Return _parent
            End Get
            Friend Set(value As BaseItem)
                _parent = value
            End Set
        End Property
        Private _parent As BaseItem
        Friend OwnerBar As Bar

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = If(value, "") : UpdateView()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : UpdateView()
            End Set
        End Property
        Public Property Tooltip As String
            Get
                Return _tooltip
            End Get
            Set(value As String)
                _tooltip = If(value, "") : UpdateView()
            End Set
        End Property
        Public Property BeginGroup As Boolean
            Get
                Return _group
            End Get
            Set(value As Boolean)
                _group = value : UpdateView()
            End Set
        End Property
        Public Property ItemAlignment As eItemAlignment

        ' The Bar this item sits in (through its parents), or Nothing.
        Public ReadOnly Property ContainerBar As Bar
            Get
                Dim it As BaseItem = Me
                While it.Parent IsNot Nothing
                    it = it.Parent
                End While
                Return it.OwnerBar
            End Get
        End Property

        ' The ToolStripItem that shows this item (made on first use).
        Public ReadOnly Property View As ToolStripItem
            Get
                If _view Is Nothing Then
                    _view = CreateView()
                    AddHandler _view.MouseEnter, Sub()
                                                     If Cursor IsNot Nothing AndAlso _view.Owner IsNot Nothing Then _view.Owner.Cursor = Cursor
                                                 End Sub
                    AddHandler _view.MouseLeave, Sub()
                                                     If Cursor IsNot Nothing AndAlso _view.Owner IsNot Nothing Then _view.Owner.Cursor = Cursors.Default
                                                 End Sub
                    UpdateView()
                End If
                Return _view
            End Get
        End Property

        ' Raises Click (sender = this item), then the containing Bar's ItemClick.
        Public Sub RaiseClick()
            RaiseEvent Click(Me, EventArgs.Empty)
            Dim b = ContainerBar
            If b IsNot Nothing Then b.OnItemClick(Me)
        End Sub

        ' Shown only if Visible and, inside an ItemContainer, the container is shown too.
        Friend ReadOnly Property EffectiveVisible As Boolean
            Get
                Return _visible AndAlso (Not TypeOf _parent Is ItemContainer OrElse _parent.EffectiveVisible)
            End Get
        End Property

        Protected Overridable Function CreateView() As ToolStripItem
            Return New ToolStripLabel()
        End Function

        Protected Friend Overridable Sub UpdateView()
            Dim shown = EffectiveVisible
            Dim side = If(ItemAlignment = eItemAlignment.Far, ToolStripItemAlignment.Right, ToolStripItemAlignment.Left)
            If _sep IsNot Nothing Then _sep.Available = _group AndAlso shown : _sep.Alignment = side
            If _view Is Nothing Then Return
            _view.Text = _text
            _view.ToolTipText = _tooltip
            _view.Available = shown
            _view.Alignment = side
        End Sub

        Friend Sub RefreshTree()
            UpdateView()
            For Each s In SubItems
                s.RefreshTree()
            Next
        End Sub

        ' The view if made, else Nothing.
        Protected ReadOnly Property CurrentView As ToolStripItem
            Get
                Return _view
            End Get
        End Property

        ' Puts this item (a separator first, shown when BeginGroup) into a strip or drop-down;
        ' an ItemContainer puts its sub-items there in its place.
        Friend Sub AddViewsTo(target As ToolStripItemCollection)
            If _sep Is Nothing Then _sep = New ToolStripSeparator()
            target.Add(_sep)
            If TypeOf Me Is ItemContainer Then
                For Each s In SubItems
                    s.AddViewsTo(target)
                Next
            Else
                target.Add(View)
            End If
            UpdateView()
        End Sub

        Friend Overridable Sub SubItemsChanged()
        End Sub
    End Class

    Public Class ButtonItem
        Inherits BaseItem
        Private _image As Image

        Public Event PopupOpen(sender As Object, e As PopupOpenEventArgs)
        Public Event PopupClose As EventHandler
        Public Event PopupShowing As EventHandler

        Public ReadOnly Property Shortcuts As New List(Of eShortcut)
        Public Property AutoExpandOnClick As Boolean
        ''' <summary>
        ''' AutoExpandOnClick is read by the Click handler in CreateView. ImagePaddingHorizontal,
        ''' HotTrackingStyle, ColorTable and PopupAnimation are only stored, so buttons get stock
        ''' menu padding and colours and open without animation, unlike DotNetBar, where these
        ''' change a button's look and how its popup opens.
        ''' </summary>
        Public Property ImagePaddingHorizontal As Integer
        Public Property ShowSubItems As Boolean = True
        Public Property HotTrackingStyle As eHotTrackingStyle
        Public Property ColorTable As eButtonColor
        Public Property PopupAnimation As ePopupAnimation

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value : UpdateView()
            End Set
        End Property
        Public Property Icon As Icon
        Public Property ButtonStyle As eButtonStyle

        ' What opening the drop-down does: PopupShowing, PopupOpen, then the sub-items' views are refreshed.
        Public Sub RaisePopupOpen()
            RaiseEvent PopupShowing(Me, EventArgs.Empty)
            RaiseEvent PopupOpen(Me, New PopupOpenEventArgs())
            For Each s In SubItems
                s.RefreshTree()
            Next
        End Sub

        ' What closing the drop-down does.
        Public Sub RaisePopupClose()
            RaiseEvent PopupClose(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Function CreateView() As ToolStripItem
            Dim mi As New ToolStripMenuItem() With {.ImageScaling = ToolStripItemImageScaling.None}
            AddHandler mi.Click, Sub()
                                     ' An item in a drop-down, and a bar button that opens its menu on click, raise Click with sub-items too.
                                     If SubItems.Count = 0 OrElse Parent IsNot Nothing OrElse AutoExpandOnClick Then RaiseClick()
                                 End Sub
            AddHandler mi.DropDownOpening, Sub() RaisePopupOpen()
            AddHandler mi.DropDownClosed, Sub() RaisePopupClose()
            FillDropDown(mi)
            Return mi
        End Function

        Private Sub FillDropDown(mi As ToolStripMenuItem)
            mi.DropDownItems.Clear()
            For Each s In SubItems
                s.AddViewsTo(mi.DropDownItems)
            Next
        End Sub

        Friend Overrides Sub SubItemsChanged()
            If CurrentView IsNot Nothing Then FillDropDown(CType(CurrentView, ToolStripMenuItem))
        End Sub

        Protected Friend Overrides Sub UpdateView()
            MyBase.UpdateView()
            Dim mi = TryCast(CurrentView, ToolStripMenuItem)
            If mi Is Nothing Then Return
            Dim img = If(_image, If(Icon Is Nothing, Nothing, CType(Icon.ToBitmap(), Image)))
            mi.Image = img
            ' On a bar, the default style shows only the image when there is one; drop-downs show both.
            Dim imageOnly = Parent Is Nothing AndAlso ButtonStyle = eButtonStyle.Default AndAlso img IsNot Nothing
            mi.DisplayStyle = If(imageOnly, ToolStripItemDisplayStyle.Image, ToolStripItemDisplayStyle.ImageAndText)
            ' The Bar's key filter runs the shortcut; the menu only shows it.
            If Shortcuts.Count > 0 Then mi.ShortcutKeyDisplayString = New KeysConverter().ConvertToString(CType(Shortcuts(0), Keys))
        End Sub
    End Class

    Public Class LabelItem
        Inherits BaseItem
        Public Property Font As Font
        Public Property PaddingLeft As Integer
        Public Property PaddingRight As Integer
        Public Property SingleLineColor As Color
        Public Property Width As Integer

        Protected Friend Overrides Sub UpdateView()
            MyBase.UpdateView()
            Dim lb = TryCast(CurrentView, ToolStripLabel)
            If lb Is Nothing Then Return
            If Font IsNot Nothing Then lb.Font = Font
            lb.Padding = New Padding(PaddingLeft, 0, PaddingRight, 0)
            If Width > 0 Then lb.AutoSize = False : lb.Width = Width
            If ItemAlignment = eItemAlignment.Center Then lb.TextAlign = ContentAlignment.MiddleCenter
        End Sub
    End Class

    Public Class ElementStyle
        Private ReadOnly owner As Control
        Private _align As StringAlignment, _top, _bottom As Integer
        Public Sub New(Optional owner As Control = Nothing)
            Me.owner = owner
            BackColor1 = New ElementColor(owner) : BackColor2 = New ElementColor(owner)
            BorderColor = New ElementColor(owner) : ForeColor = New ElementColor(owner)
        End Sub
        Public ReadOnly Property BackColor1 As ElementColor
        Public ReadOnly Property BackColor2 As ElementColor
        Public ReadOnly Property BorderColor As ElementColor
        Public ReadOnly Property ForeColor As ElementColor
        Public Property GradientAngle As Integer
        Private Sub SetV(Of T)(ByRef field As T, value As T)
            field = value
            If owner IsNot Nothing Then owner.Invalidate()
        End Sub
        Public Property Alignment As StringAlignment
            Get
                Return _align
            End Get
            Set(value As StringAlignment)
                SetV(_align, value)
            End Set
        End Property
        Public Property MarginTop As Integer
            Get
                Return _top
            End Get
            Set(value As Integer)
                SetV(_top, value)
            End Set
        End Property
        Public Property MarginBottom As Integer
            Get
                Return _bottom
            End Get
            Set(value As Integer)
                SetV(_bottom, value)
            End Set
        End Property
        Public Property CornerDiameter As Integer
        Public Property CornerType As eCornerType
        Public Property BorderSide As eBorderSide
        Public Property BackgroundImage As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                SetV(_image, value)
            End Set
        End Property
        Private _image As Image
        Public Property BackgroundImagePosition As eBackgroundImagePosition
    End Class

    Public Class ElementColor
        Private ReadOnly owner As Control
        Private _color As Color = Color.Empty, _part As eColorSchemePart
        Friend Sub New(owner As Control)
            Me.owner = owner
        End Sub
        Public Property Color As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                _color = value
                If owner IsNot Nothing Then owner.Invalidate()
            End Set
        End Property
        Public Property ColorSchemePart As eColorSchemePart
            Get
                Return _part
            End Get
            Set(value As eColorSchemePart)
                _part = value
                If owner IsNot Nothing Then owner.Invalidate()
            End Set
        End Property
        ' The set colour, else a plain colour for the scheme part.
        Friend Function Resolve() As Color
            ' A scheme part maps to a fixed colour here rather than to the matching colour of the
            ' active DotNetBar colour scheme. That is why a predefined colour scheme or an
            ' eDotNetBarStyle changes nothing in how tiles and text are coloured.
            If Not _color.IsEmpty Then Return _color
            Select Case _part
                Case eColorSchemePart.PanelBackground, eColorSchemePart.PanelBackground2 : Return Color.FromArgb(221, 231, 238)
                Case eColorSchemePart.PanelText, eColorSchemePart.ItemText : Return SystemColors.ControlText
                Case eColorSchemePart.None : Return Color.Empty
                Case Else : Return Color.Gray
            End Select
        End Function
    End Class

    Public Class ItemContainer
        Inherits BaseItem
        ''' <summary>
        ''' BackgroundStyle and both title styles are only stored. The container has no view of its
        ''' own here (only its separator and its sub-items go into the strip), whereas DotNetBar's
        ''' ItemContainer paints its background style behind its items.
        ''' </summary>
        Public ReadOnly Property BackgroundStyle As New ElementStyle()
        Public ReadOnly Property TitleStyle As New ElementStyle()
        Public ReadOnly Property TitleMouseOverStyle As New ElementStyle()

        ' Its sub-items show in its place (see AddViewsTo); hiding it hides them.
        Protected Friend Overrides Sub UpdateView()
            MyBase.UpdateView()
            For Each s In SubItems
                s.UpdateView()
            Next
        End Sub
        Friend Overrides Sub SubItemsChanged()
            If Parent IsNot Nothing Then
                Parent.SubItemsChanged()
            ElseIf OwnerBar IsNot Nothing Then
                OwnerBar.ItemsChanged()
            End If
        End Sub
    End Class

    Public Class PieChartStyle
        Public Property SliceColors As Color() = {Color.SteelBlue, Color.Silver}
    End Class

    ' Shows its Text beside a small chart of DataPoints (pie or stacked bar in SliceColors); tooltips list DataPointTooltips.
    Public Class MicroChartItem
        Inherits BaseItem
        Public ReadOnly Property DataPoints As New List(Of Double)
        Public Property DataPointTooltips As New List(Of String)
        Public ReadOnly Property PieChartStyle As New PieChartStyle()
        Public Property ChartHeight As Integer = 16
        Public Property ChartType As eMicroChartType
        Public Property TextPosition As eMicroChartTextPosition

        Protected Overrides Function CreateView() As ToolStripItem
            Dim mi As New ToolStripMenuItem() With {.ImageScaling = ToolStripItemImageScaling.None}
            AddHandler mi.Click, Sub() RaiseClick()
            Return mi
        End Function

        Protected Friend Overrides Sub UpdateView()
            MyBase.UpdateView()
            Dim mi = TryCast(CurrentView, ToolStripMenuItem)
            If mi Is Nothing Then Return
            mi.Image = RenderChart()
            If Tooltip = "" AndAlso DataPointTooltips IsNot Nothing Then mi.ToolTipText = String.Join(", ", DataPointTooltips)
        End Sub

        Private Function RenderChart() As Image
            Dim total = DataPoints.Sum()
            If total <= 0 Then Return Nothing
            Dim h = Math.Max(ChartHeight, 16)
            ' TextPosition is ignored, and a Bullet chart is drawn here as a 100-pixel bar of
            ' proportional segments, not as DotNetBar's bullet graph. For example, points 1 and 3
            ' give segments 25 and 75 pixels wide.
            Dim pie = ChartType = eMicroChartType.Pie
            Dim bmp As New Bitmap(If(pie, h, 100), If(pie, h, 16))
            Dim colors = If(PieChartStyle.SliceColors, {Color.Gray})
            Using g = Graphics.FromImage(bmp)
                g.SmoothingMode = SmoothingMode.AntiAlias
                Dim pos As Single = 0
                For i = 0 To DataPoints.Count - 1
                    Dim part = CSng(DataPoints(i) / total)
                    Using br As New SolidBrush(colors(i Mod colors.Length))
                        If pie Then
                            g.FillPie(br, 0, 0, h - 1, h - 1, pos * 360 - 90, part * 360)
                        Else
                            g.FillRectangle(br, pos * 100, 2, part * 100, 12)
                        End If
                    End Using
                    pos += part
                Next
            End Using
            Return bmp
        End Function
    End Class

    ''' <summary>
    ''' Through BaseItem's default view, this shows only as a text label with its Text here.
    ''' DotNetBar's ControlContainerItem hosts a control on the bar.
    ''' </summary>
    Public Class ControlContainerItem
        Inherits BaseItem
        Public Property AllowItemResize As Boolean
        Public Property MenuVisibility As eMenuVisibility
    End Class

    Public Class ColorScheme
        Public Property PredefinedColorScheme As ePredefinedColorScheme
    End Class

    ' A bar of items (Bar1 menu bar, Bar2 page/status bar), shown by a MenuStrip filling the control:
    ' ButtonItems are menu buttons (drop-downs for SubItems), LabelItems labels, BeginGroup a separator.
    Public Class Bar
        Inherits Control
        Implements ISupportInitialize
        ''' <summary>
        ''' The bar is drawn by a stock MenuStrip. Style, ColorScheme, RoundCorners, AntiAlias,
        ''' ItemSpacing, the Padding values and the docking properties are only stored, while
        ''' DotNetBar's Bar paints itself in the chosen style and can be docked, floated and
        ''' auto-hidden.
        ''' </summary>
        Private ReadOnly strip As New MenuStrip() With {.Dock = DockStyle.Fill, .ShowItemToolTips = True, .GripStyle = ToolStripGripStyle.Hidden}
        Private built, stretching As Boolean

        Public Event ItemClick As EventHandler

        Public Sub New()
            Items = New SubItemsCollection(Nothing, Me)
            Controls.Add(strip)
            AddHandler strip.MouseDown, Sub(s, e)
                                            If e.Clicks = 2 Then OnDoubleClick(EventArgs.Empty) : OnMouseDoubleClick(e)
                                        End Sub
            AddHandler strip.MouseMove, Sub(s, e) OnMouseMove(e)
            AddHandler strip.DragEnter, Sub(s, e) OnDragEnter(e)
            AddHandler strip.DragOver, Sub(s, e) OnDragOver(e)
            AddHandler strip.DragDrop, Sub(s, e) OnDragDrop(e)
            AddHandler strip.Layout, Sub() StretchItems()
        End Sub

        Public ReadOnly Property Items As SubItemsCollection
        Public ReadOnly Property ColorScheme As New ColorScheme()
        Public Property AlwaysDisplayKeyAccelerators As Boolean
        Public Property AntiAlias As Boolean
        Public Property AutoCreateCaptionMenu As Boolean
        Public Property BarType As eBarType
        Public Property CanAutoHide As Boolean
        Public Property CanCustomize As Boolean
        Public Property CanDockBottom As Boolean
        Public Property CanDockLeft As Boolean
        Public Property CanDockRight As Boolean
        Public Property CanDockTab As Boolean
        Public Property CanDockTop As Boolean
        Public Property CanMaximizeFloating As Boolean
        Public Property CanMove As Boolean
        Public Property CanReorderTabs As Boolean
        Public Property CanUndock As Boolean
        Public Property DockTabAlignment As eTabStripAlignment
        Public Property DoubleClickBehavior As eDoubleClickBarBehavior
        Public Property IsMaximized As Boolean
        Public Property ItemSpacing As Integer
        Public Property PaddingBottom As Integer
        Public Property PaddingLeft As Integer
        Public Property PaddingRight As Integer
        Public Property PaddingTop As Integer
        Public Property RoundCorners As Boolean
        Public Property SaveLayoutChanges As Boolean
        Public Property SingleLineColor As Color
        Public Property Stretch As Boolean
        Public Property Style As eDotNetBarStyle

        Public Overrides Property AllowDrop As Boolean
            Get
                Return MyBase.AllowDrop
            End Get
            Set(value As Boolean)
                MyBase.AllowDrop = value : strip.AllowDrop = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Rebuild()
        End Sub

        Friend Sub ItemsChanged()
            If built Then Rebuild()
        End Sub

        Friend Sub OnItemClick(item As BaseItem)
            RaiseEvent ItemClick(item, EventArgs.Empty)
        End Sub

        Private Sub Rebuild()
            built = True
            strip.SuspendLayout()
            strip.Items.Clear()
            For Each it In Items
                it.AddViewsTo(strip.Items)
            Next
            strip.ResumeLayout(True)
        End Sub

        ' Runs the shortcut of a shown ButtonItem of this bar when its key is pressed in the bar's window.
        Private Class ShortcutFilter
            Implements IMessageFilter
            Friend bar As Bar
            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                If m.Msg <> &H100 AndAlso m.Msg <> &H104 Then Return False
                Dim c = Control.FromChildHandle(m.HWnd)
                If c Is Nothing OrElse c.TopLevelControl Is Nothing OrElse c.TopLevelControl IsNot bar.TopLevelControl Then Return False
                Dim key = CType(CType(m.WParam.ToInt64() And &HFFFF, Keys) Or Control.ModifierKeys, eShortcut)
                Dim item = FindShortcut(bar.Items, key)
                If item Is Nothing Then Return False
                item.RaiseClick()
                Return True
            End Function
            Private Function FindShortcut(items As IEnumerable(Of BaseItem), key As eShortcut) As BaseItem
                For Each it In items
                    Dim b = TryCast(it, ButtonItem)
                    If b IsNot Nothing AndAlso b.EffectiveVisible AndAlso b.Shortcuts.Contains(key) Then Return b
                    Dim found = FindShortcut(it.SubItems, key)
                    If found IsNot Nothing Then Return found
                Next
                Return Nothing
            End Function
        End Class
        Private filter As ShortcutFilter

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            If filter Is Nothing Then filter = New ShortcutFilter With {.bar = Me} : Application.AddMessageFilter(filter)
            MyBase.OnHandleCreated(e)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If filter IsNot Nothing Then Application.RemoveMessageFilter(filter) : filter = Nothing
            MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Sub OnCreateControl()
            If Not built Then Rebuild()
            MyBase.OnCreateControl()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            strip.Font = Font
            MyBase.OnFontChanged(e)
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            strip.BackColor = BackColor
            MyBase.OnBackColorChanged(e)
        End Sub

        Protected Overrides Sub OnForeColorChanged(e As EventArgs)
            strip.ForeColor = ForeColor
            MyBase.OnForeColorChanged(e)
        End Sub

        ' A LabelItem with Stretch takes the width the other items leave.
        Private Sub StretchItems()
            If stretching OrElse Not built Then Return
            Dim target = Items.OfType(Of LabelItem)().FirstOrDefault(Function(l) l.Stretch AndAlso l.EffectiveVisible)
            If target Is Nothing Then Return
            stretching = True
            Try
                Dim used = 0
                For Each ti As ToolStripItem In strip.Items
                    If ti.Available AndAlso ti IsNot target.View Then
                        used += If(ti.AutoSize, ti.GetPreferredSize(Size.Empty).Width, ti.Width) + ti.Margin.Horizontal
                    End If
                Next
                Dim lb = target.View
                lb.AutoSize = False
                lb.Width = Math.Max(20, strip.DisplayRectangle.Width - used - lb.Margin.Horizontal - 2)
            Finally
                stretching = False
            End Try
        End Sub
    End Class

    ' A tile: fills with Style.BackColor1 (rounded when CornerType is Rounded), draws Style.BackgroundImage (or BackgroundImage) at
    ' Style.BackgroundImagePosition, then Text in Style.ForeColor, aligned by Style.Alignment between MarginTop and MarginBottom.
    Public Class PanelEx
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            Style = New ElementStyle(Me)
        End Sub

        Public ReadOnly Property Style As ElementStyle
        ''' <summary>
        ''' ColorSchemeStyle is never read. Scheme parts resolve through ElementColor.Resolve to
        ''' fixed colours, not to this style's scheme as in DotNetBar.
        ''' </summary>
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public Property CanvasColor As Color

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            Invalidate()
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim r = ClientRectangle
            ' Outside the rounded corners shows the first opaque background among the parents.
            Dim canvas = SystemColors.Control
            ' CanvasColor is never read. The area outside rounded corners takes the first fully
            ' opaque parent colour instead, where DotNetBar's PanelEx shows CanvasColor there.
            Dim p = Parent
            While p IsNot Nothing
                If p.BackColor.A = 255 Then canvas = p.BackColor : Exit While
                p = p.Parent
            End While
            g.Clear(canvas)
            If r.Width < 2 OrElse r.Height < 2 Then Return
            ' Only BackColor1 is filled. BackColor2 and GradientAngle are ignored, where
            ' DotNetBar's PanelEx paints a gradient from BackColor1 to BackColor2 at that angle.
            Dim back = If(Not Enabled AndAlso Not DisabledBackColor.IsEmpty, DisabledBackColor, Style.BackColor1.Resolve())
            g.SmoothingMode = SmoothingMode.AntiAlias
            Using path = Outline(New Rectangle(0, 0, r.Width - 1, r.Height - 1))
                If Not back.IsEmpty Then
                    Using br As New SolidBrush(back)
                        g.FillPath(br, path)
                    End Using
                End If
                Dim img = If(Style.BackgroundImage, BackgroundImage)
                If img IsNot Nothing Then
                    g.SetClip(path)
                    DrawImage(g, img, r)
                    g.ResetClip()
                End If
                If Style.BorderSide <> eBorderSide.None Then
                    Using pen As New Pen(Style.BorderColor.Resolve())
                        g.DrawPath(pen, path)
                    End Using
                End If
            End Using
            If Text = "" Then Return
            Dim box As New Rectangle(Padding.Left, Style.MarginTop, r.Width - Padding.Horizontal, r.Height - Style.MarginTop - Style.MarginBottom)
            Dim fore = Style.ForeColor.Resolve()
            Using sf As New StringFormat(StringFormatFlags.NoWrap Or StringFormatFlags.NoClip), br As New SolidBrush(If(fore.IsEmpty, ForeColor, fore))
                sf.Alignment = Style.Alignment
                sf.LineAlignment = StringAlignment.Center
                sf.Trimming = StringTrimming.EllipsisCharacter
                g.DrawString(Text, Font, br, box, sf)
            End Using
        End Sub

        Private Function Outline(r As Rectangle) As GraphicsPath
            Dim path As New GraphicsPath()
            Dim d = Math.Min(Style.CornerDiameter, Math.Min(r.Width, r.Height))
            If Style.CornerType <> eCornerType.Rounded OrElse d < 2 Then
                path.AddRectangle(r)
            Else
                path.AddArc(r.X, r.Y, d, d, 180, 90)
                path.AddArc(r.Right - d, r.Y, d, d, 270, 90)
                path.AddArc(r.Right - d, r.Bottom - d, d, d, 0, 90)
                path.AddArc(r.X, r.Bottom - d, d, d, 90, 90)
                path.CloseFigure()
            End If
            Return path
        End Function

        Private Sub DrawImage(g As Graphics, img As Image, r As Rectangle)
            Dim w = img.Width, h = img.Height
            Select Case Style.BackgroundImagePosition
                Case eBackgroundImagePosition.Tile
                    Using tb As New TextureBrush(img)
                        g.FillRectangle(tb, r)
                    End Using
                Case eBackgroundImagePosition.Stretch : g.DrawImage(img, r)
                Case eBackgroundImagePosition.Center : g.DrawImage(img, (r.Width - w) \ 2, (r.Height - h) \ 2, w, h)
                Case eBackgroundImagePosition.TopRight : g.DrawImage(img, r.Width - w, 0, w, h)
                Case eBackgroundImagePosition.BottomLeft : g.DrawImage(img, 0, r.Height - h, w, h)
                Case eBackgroundImagePosition.BottomRight : g.DrawImage(img, r.Width - w, r.Height - h, w, h)
                Case Else : g.DrawImage(img, 0, 0, w, h)
            End Select
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Validator
    ''' <summary>
    ''' This component does nothing here: no control is ever highlighted, and ContainerControl and
    ''' LicenseKey are only stored. DotNetBar's Highlighter draws highlights around controls of its
    ''' ContainerControl.
    ''' </summary>
    Public Class Highlighter
        Inherits Component
        Public Property ContainerControl As Control
        Public Property LicenseKey As String
    End Class
End Namespace
