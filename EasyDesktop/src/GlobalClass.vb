Imports System.ComponentModel
Friend Class GlobalClass
    ''' <summary>
    ''' Eight slots (upper bound 7), each Nothing until assigned. The converter returns this array
    ''' for whatproperty 1 and for any number it does not map, so such a drop-down shows whatever
    ''' these slots hold at that moment.
    ''' </summary>
    Friend Shared OptionStringArray(7) As String
End Class
Friend Class GlobalClass2
    ''' <summary>
    ''' Nineteen choices: Remember last at index 0, then pages 1 to 18. These shared arrays are used
    ''' by every instance, and the getters below write the same texts back into them, so any change
    ''' to a text here must be repeated in the matching getter or the next read of that property
    ''' puts the old text back.
    ''' </summary>
    Friend Shared startuppages() As String = New String() {"Remember last", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18"}
    ''' <summary>
    ''' Three slots, each Nothing until assigned; the converter hands this array out only for
    ''' whatproperty 3, and no getter or name case here chooses 3.
    ''' </summary>
    Friend Shared toolbarcolors(2) As String
    ''' <summary>
    ''' Eleven choices, where the text at index n names n seconds and index 0 is No delay, the
    ''' default the macro delay getter returns while unset.
    ''' </summary>
    Friend Shared macrodelays() As String = New String() {"No delay", "1 second", "2 seconds", "3 seconds", "4 seconds", "5 seconds", "6 seconds", "7 seconds", "8 seconds", "9 seconds", "10 seconds"}
    ''' <summary>
    ''' Six power button choices; index 0, Power menu, is what the shutdowns getter returns while
    ''' its field is Nothing.
    ''' </summary>
    Friend Shared shutdowns() As String = New String() {"Power menu", "Turn off computer", "Lock computer", "Hibernate", "Sleep", "Log off user"}
    ''' <summary>
    ''' Six hot corner actions; index 0, Disabled, is the getter's default while no action has been
    ''' stored.
    ''' </summary>
    Friend Shared corners() As String = New String() {"Disabled", "EasyDesktop to front", "Lock computer", "Activate screen saver", "Show desktop", "Switch applications"}
    ''' <summary>
    ''' Four delays of one to four seconds, with one second at index 0 as the getter's default.
    ''' </summary>
    Friend Shared cornerdelay() As String = New String() {"1 second", "2 seconds", "3 seconds", "4 seconds"}
    ''' <summary>
    ''' Five sizing modes with None at index 0 as the default. The grid offers these strings
    ''' themselves, so the stored setting is this display text, not a number or enumeration value.
    ''' </summary>
    Friend Shared backimagemode() As String = New String() {"None", "Tile", "Center", "Stretch", "Zoom"}
End Class
#Region "OptionSetUp"


''' <summary>
''' One converter serves every drop-down property. It tells them apart through whatproperty, which
''' it sets from the context argument when the grid supplies one.
''' </summary>
Public Class OptionConverter
    Inherits StringConverter

    ''' <summary>
    ''' Returning True makes the property grid offer a drop-down for every property that uses this
    ''' converter, whatever the context.
    ''' </summary>
    Public Overloads Overrides Function GetStandardValuesSupported(ByVal context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' True marks the list as exclusive, so the grid lets the user pick only one of the returned
    ''' strings instead of typing free text. Code that calls a setter directly is not limited this
    ''' way, since the setters store any string.
    ''' </summary>
    Public Overloads Overrides Function GetStandardValuesExclusive(ByVal context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The list returned depends on the shared whatproperty value. It is set here from the name of
    ''' the property in the context, and the property getters also set it. The numbers here must
    ''' match those getters: 2 startup
    ''' page, 4 macro delay, 5 power button, 6 hot corner, 7 corner delay, 8 background image mode.
    ''' </summary>
    Public Overloads Overrides Function GetStandardValues(ByVal context As ITypeDescriptorContext) As StandardValuesCollection
        ' The grid normally passes a context carrying the property descriptor. When context or its
        ' descriptor is Nothing, whatproperty keeps the number the last getter left, so the list
        ' follows whichever list property was read most recently.
        If context IsNot Nothing AndAlso context.PropertyDescriptor IsNot Nothing Then
            ' Matched on the property's name with an exact string comparison, so renaming one of
            ' these properties breaks its mapping and the list falls back to the last stored
            ' number. Names not listed leave whatproperty unchanged. Example: a descriptor named
            ' cornerdelay sets 7, and the branch below returns the four delay strings.
            Select Case context.PropertyDescriptor.Name
                Case "thestartuppage" : whatproperty = 2
                Case "macrodelays" : whatproperty = 4
                Case "shutdowns" : whatproperty = 5
                Case "corners" : whatproperty = 6
                Case "cornerdelay" : whatproperty = 7
                Case "backimagemode" : whatproperty = 8
            End Select
        End If
        'whatproperty tells which property's list of values to return
        If (whatproperty = 1) Then
            ' No name case above and no getter sets 1, so this branch gives the same result as the
            ' final Else.
            Return New StandardValuesCollection(GlobalClass.OptionStringArray)
           
        ElseIf (whatproperty = 2) Then
            Return New StandardValuesCollection(GlobalClass2.startuppages)

        ElseIf (whatproperty = 3) Then
            ' Only reached when whatproperty already holds 3; the cases above and the getters
            ' never choose it.
            Return New StandardValuesCollection(GlobalClass2.toolbarcolors)
        ElseIf (whatproperty = 4) Then
            Return New StandardValuesCollection(GlobalClass2.macrodelays)
        ElseIf (whatproperty = 5) Then
            Return New StandardValuesCollection(GlobalClass2.shutdowns)
        ElseIf (whatproperty = 6) Then
            Return New StandardValuesCollection(GlobalClass2.corners)
        ElseIf (whatproperty = 7) Then
            Return New StandardValuesCollection(GlobalClass2.cornerdelay)
        ElseIf (whatproperty = 8) Then
            Return New StandardValuesCollection(GlobalClass2.backimagemode)
        Else
            ' Any number outside 1 to 8 lands here and gets the same eight-slot array as number 1.
            Return New StandardValuesCollection(GlobalClass.OptionStringArray)
        End If

    End Function


End Class
#End Region
''' <summary>
''' Settings object for a property grid: each property reads and writes one private field with no
''' checks, and its attributes give its label and group. The five String properties tied to
''' OptionConverter also set whatproperty on every read and, while their field is Nothing, return
''' the first entry of their list. A grid shown before any values are loaded therefore displays
''' defaults, yet the fields stay Nothing until something is assigned.
''' </summary>
Public Class SimpleProperties

    ''' <summary>
    ''' Boolean fields start False and String fields start Nothing. The DefaultValue attributes
    ''' below do not initialize them; only the setters change them.
    ''' </summary>
    Private _loadatstart As Boolean
    Private _delay As Boolean
    Private _enablepause As Boolean
    Private _enableprintscreen As Boolean
    Private _enablespecialchar As Boolean
    Private _centeratstartup As Boolean
    Private _greetingmorning As String
    Private _greetingafternoon As String
    Private _greetingevening As String
    Private _windowcaption As String
    Private _mailover As String
    Private _SelectedOption As String
    ''' <summary>
    ''' Backs the property named thestartuppage; the converter matches that property name, not this
    ''' field name.
    ''' </summary>
    Private _startuppage As String
    Private _macrodelays As String
    Private _shutdowns As String
    Private _corners As String
    Private _cornerdelay As String
    Private _kioskmode As Boolean
    Private _kioskmessage As String
    Private _preventexit As Boolean
    Private _lightborder As Boolean
    Private _usebackimage As Boolean
    Private _backimagemode As String
    Private _loadmin As Boolean
    Private _forcefull As Boolean
    Private _minatlaunch As Boolean
    ''' <summary>
    ''' Holds the web button override text read and written through webover.
    ''' </summary>
    Public _webover As String

    ''' <summary>
    ''' DisplayName is the label the grid shows, Category the group it appears under, and
    ''' Browsable(True) keeps it listed. Boolean properties get the grid's standard True/False
    ''' choice, so no converter is attached.
    ''' </summary>
    <DisplayName("Load EasyDesktop at Windows startup"), Category("EasyDesktop"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
    Public Property loadatstart() As Boolean
        Get
            Return _loadatstart
        End Get
        Set(ByVal value As Boolean)
            _loadatstart = value
        End Set
    End Property
    <DisplayName("Load EasyDesktop minimized"), Category("EasyDesktop"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
Public Property loadmin() As Boolean
        Get
            Return _loadmin
        End Get
        Set(ByVal value As Boolean)
            _loadmin = value
        End Set
    End Property
    <DisplayName("Minimize when launching menu items"), Category("EasyDesktop"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
Public Property minatlaunch() As Boolean
        Get
            Return _minatlaunch
        End Get
        Set(ByVal value As Boolean)
            _minatlaunch = value
        End Set
    End Property
    <DisplayName("Enable <PAUSE> hot key"), Category("EasyDesktop"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
Public Property enablepause() As Boolean
        Get
            Return _enablepause
        End Get
        Set(ByVal value As Boolean)
            _enablepause = value
        End Set
    End Property


    ''' <summary>
    ''' TypeConverter ties this property to OptionConverter, whose name match for corners selects
    ''' list 6.
    ''' </summary>
    <DisplayName("EasyDesktop hot corner (top left) function"), Category("EasyDesktop"), DefaultValue("True"), Browsable(True), TypeConverter(GetType(OptionConverter))> _
    Public Property corners() As String
        Get
            ' Setting whatproperty on each read lets a later converter call without a context
            ' return this property's list; reading another list property overwrites it.
            Dim returnValue As String = ""
            'set what property we are dealing with
            whatproperty = 6
            ' The option list is also filled where the shared array is declared. A getter
            ' that already holds a value leaves the shared array as earlier calls left it.
            If _corners Is Nothing Then
                'set hot corner options
                GlobalClass2.corners(0) = "Disabled"
                GlobalClass2.corners(1) = "EasyDesktop to front"
                GlobalClass2.corners(2) = "Lock computer"
                GlobalClass2.corners(3) = "Activate screen saver"
                GlobalClass2.corners(4) = "Show desktop"
                GlobalClass2.corners(5) = "Switch applications"

                ' Return a default value if no value has ever been set
                GlobalClass.OptionStringArray.GetUpperBound(0)
                ' The default is returned but not stored, so _corners stays Nothing and every read
                ' repeats this branch until the setter runs; assigning Nothing through the setter
                ' brings the default back.
                returnValue = GlobalClass2.corners(0)
            Else
                returnValue = _corners
            End If
            Return returnValue
        End Get
        Set(ByVal Value As String)
            ' No check that the text is one of the six listed actions; whatever is stored is
            ' returned as is.
            _corners = Value
        End Set
    End Property


    <DisplayName("Hot corner activation delay"), Category("EasyDesktop"), DefaultValue("True"), Browsable(True), TypeConverter(GetType(OptionConverter))> _
    Public Property cornerdelay() As String
        Get
            Dim returnValue As String = ""
            'set what property we are dealing with
            whatproperty = 7
            ' Same pattern as corners: refill the four delay texts, then return one second as the
            ' default without storing it.
            If _cornerdelay Is Nothing Then
                'set hot corner delay options
                GlobalClass2.cornerdelay(0) = "1 second"
                GlobalClass2.cornerdelay(1) = "2 seconds"
                GlobalClass2.cornerdelay(2) = "3 seconds"
                GlobalClass2.cornerdelay(3) = "4 seconds"

                ' Return a default value if no value has ever been set
                GlobalClass.OptionStringArray.GetUpperBound(0)
                returnValue = GlobalClass2.cornerdelay(0)
            Else
                returnValue = _cornerdelay
            End If
            Return returnValue
        End Get
        Set(ByVal Value As String)
            ' Any string is kept, even one that is not among the four listed delays.
            _cornerdelay = Value
        End Set
    End Property


    <DisplayName("Enable <PRINT SCREEN> function"), Category("EasyDesktop"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
    Public Property print() As Boolean
        Get
            Return _enableprintscreen
        End Get
        Set(ByVal value As Boolean)
            _enableprintscreen = value
        End Set
    End Property
    
    <DisplayName("Enable special character menu in tray"), Category("EasyDesktop"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
Public Property enablespecialchar() As Boolean
        Get
            Return _enablespecialchar
        End Get
        Set(ByVal value As Boolean)
            _enablespecialchar = value
        End Set
    End Property
    <DisplayName("Center EasyDesktop window at startup"), Category("EasyDesktop"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
Public Property centeratstartup() As Boolean
        Get
            Return _centeratstartup
        End Get
        Set(ByVal value As Boolean)
            _centeratstartup = value
        End Set
    End Property
    <DisplayName("Web mail address (include http://)"), Category("EasyDesktop"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("False"), DesignOnly(False), Description("")> _
Public Property mailover() As String
        Get
            Return _mailover
        End Get
        Set(ByVal value As String)
            _mailover = value
        End Set
    End Property

    ''' <summary>
    ''' Free text with no list; reads and writes go straight to the field _webover.
    ''' </summary>
    <DisplayName("Web button override"), Category("EasyDesktop"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("False"), DesignOnly(False), Description("")> _
Public Property webover() As String
        Get
            Return _webover
        End Get
        Set(ByVal value As String)
            _webover = value
        End Set
    End Property

    ''' <summary>
    ''' The converter identifies this property by the name thestartuppage and maps it to list 2.
    ''' </summary>
    <DisplayName("Startup menu page"), Category("EasyDesktop"), Browsable(True), DefaultValue("True"), TypeConverter(GetType(OptionConverter))> _
      Public Property thestartuppage() As String
        Get
            'set what property we are dealing with
            whatproperty = 2
            Dim returnValue As String = ""
            ' Nothing means never set: the getter rewrites all nineteen entries and returns
            ' Remember last. A stored choice such as 5 comes back as the text 5, not as a number.
            If _startuppage Is Nothing Then
                'set startup pages available to select and set values
                GlobalClass2.startuppages(0) = "Remember last"
                GlobalClass2.startuppages(1) = "1"
                GlobalClass2.startuppages(2) = "2"
                GlobalClass2.startuppages(3) = "3"
                GlobalClass2.startuppages(4) = "4"
                GlobalClass2.startuppages(5) = "5"
                GlobalClass2.startuppages(6) = "6"
                GlobalClass2.startuppages(7) = "7"
                GlobalClass2.startuppages(8) = "8"
                GlobalClass2.startuppages(9) = "9"
                GlobalClass2.startuppages(10) = "10"
                GlobalClass2.startuppages(11) = "11"
                GlobalClass2.startuppages(12) = "12"
                GlobalClass2.startuppages(13) = "13"
                GlobalClass2.startuppages(14) = "14"
                GlobalClass2.startuppages(15) = "15"
                GlobalClass2.startuppages(16) = "16"
                GlobalClass2.startuppages(17) = "17"
                GlobalClass2.startuppages(18) = "18"

                ' Return a default value if no value has ever been set
                GlobalClass2.startuppages.GetUpperBound(0)
                ' Index 0 is the Remember last choice; like the other list getters, this default
                ' is not saved into _startuppage.
                returnValue = GlobalClass2.startuppages(0)
            Else
                returnValue = _startuppage
            End If
            Return returnValue
        End Get
        Set(ByVal value As String)
            ' Stores the chosen text, for example 12 as a string, with no check against the
            ' nineteen entries.
            _startuppage = value
        End Set
    End Property
    <DisplayName("Macro start delay"), Category("EasyDesktop"), DefaultValue("True"), Browsable(True), TypeConverter(GetType(OptionConverter))> _
      Public Property macrodelays() As String
        Get
            Dim returnValue As String = ""
            'set what property we are dealing with
            whatproperty = 4
            ' While unset, the macro delay list is refilled and No delay is returned; the text
            ' carries the count, so index 3 reads 3 seconds.
            If _macrodelays Is Nothing Then
                'set macro delay options
                GlobalClass2.macrodelays(0) = "No delay"
                GlobalClass2.macrodelays(1) = "1 second"
                GlobalClass2.macrodelays(2) = "2 seconds"
                GlobalClass2.macrodelays(3) = "3 seconds"
                GlobalClass2.macrodelays(4) = "4 seconds"
                GlobalClass2.macrodelays(5) = "5 seconds"
                GlobalClass2.macrodelays(6) = "6 seconds"
                GlobalClass2.macrodelays(7) = "7 seconds"
                GlobalClass2.macrodelays(8) = "8 seconds"
                GlobalClass2.macrodelays(9) = "9 seconds"
                GlobalClass2.macrodelays(10) = "10 seconds"

                ' Return a default value if no value has ever been set
                GlobalClass2.macrodelays.GetUpperBound(0)
                ' The default is not stored, so _macrodelays stays Nothing until the setter
                ' assigns a value.
                returnValue = GlobalClass2.macrodelays(0)
            Else
                returnValue = _macrodelays
            End If
            Return returnValue
        End Get
        Set(ByVal value As String)
            _macrodelays = value
        End Set
    End Property
    <DisplayName("Power toolbar button behavior"), Category("EasyDesktop"), DefaultValue("True"), Browsable(True), TypeConverter(GetType(OptionConverter))> _
   Public Property shutdowns() As String
        Get
            Dim returnValue As String = ""
            'set what property we are dealing with
            whatproperty = 5
            ' Same shape for the power button: refill the six texts and return Power menu while
            ' unset.
            If _shutdowns Is Nothing Then
                'set power button options
                GlobalClass2.shutdowns(0) = "Power menu"
                GlobalClass2.shutdowns(1) = "Turn off computer"
                GlobalClass2.shutdowns(2) = "Lock computer"
                GlobalClass2.shutdowns(3) = "Hibernate"
                GlobalClass2.shutdowns(4) = "Sleep"
                GlobalClass2.shutdowns(5) = "Log off user"

                ' Return a default value if no value has ever been set
                GlobalClass.OptionStringArray.GetUpperBound(0)
                returnValue = GlobalClass2.shutdowns(0)
            Else
                returnValue = _shutdowns
            End If
            Return returnValue
        End Get
        Set(ByVal value As String)
            ' Stores the chosen behavior text unchanged; no check against the six listed choices.
            _shutdowns = value
        End Set
    End Property
    ''' <summary>
    ''' Plain on/off flag with no converter; it starts False regardless of its DefaultValue text.
    ''' </summary>
    <DisplayName("Enable shut down/restart delay"), Category("EasyDesktop"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
Public Property delay() As Boolean
        Get
            Return _delay
        End Get
        Set(ByVal value As Boolean)
            _delay = value
        End Set

    End Property
    ''' <summary>
    ''' Category Appearance groups this flag with the two background image settings in the grid.
    ''' </summary>
    <DisplayName("Light border color on main screen"), Category("Appearance"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
Public Property lightborder() As Boolean
        Get
            Return _lightborder
        End Get
        Set(ByVal value As Boolean)
            _lightborder = value
        End Set
    End Property
    ''' <summary>
    ''' Only a stored flag; the sizing mode is read separately through backimagemode, and neither
    ''' property checks the other.
    ''' </summary>
    <DisplayName("Background image instead of page colors"), Category("Appearance"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
Public Property usebackimage() As Boolean
        Get
            Return _usebackimage
        End Get
        Set(ByVal value As Boolean)
            _usebackimage = value
        End Set
    End Property
    <DisplayName("Background image sizing mode"), Category("Appearance"), DefaultValue("True"), Browsable(True), TypeConverter(GetType(OptionConverter))> _
  Public Property backimagemode() As String
        Get
            Dim returnValue As String = ""
            'set what property we are dealing with
            whatproperty = 8
            ' Refills the five sizing modes and returns None while unset. Example: before any
            ' assignment a read gives None and sets whatproperty to 8, so a converter call without
            ' a context then lists these five modes.
            If _backimagemode Is Nothing Then
                'set backimage mode options
                GlobalClass2.backimagemode(0) = "None"
                GlobalClass2.backimagemode(1) = "Tile"
                GlobalClass2.backimagemode(2) = "Center"
                GlobalClass2.backimagemode(3) = "Stretch"
                GlobalClass2.backimagemode(4) = "Zoom"

                ' Return a default value if no value has ever been set
                GlobalClass.OptionStringArray.GetUpperBound(0)
                returnValue = GlobalClass2.backimagemode(0)
            Else
                returnValue = _backimagemode
            End If
            Return returnValue
        End Get
        Set(ByVal value As String)
            ' Stores the chosen mode text, such as Zoom, exactly as given.
            _backimagemode = value
        End Set
    End Property


    'greetings
    <DisplayName("Morning greeting"), Category("Greetings"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("False"), DesignOnly(False), Description("")> _
Public Property morning() As String
        Get
            ' Greeting text is returned exactly as stored, and it is Nothing until a value is
            ' assigned.
            Return _greetingmorning
        End Get
        Set(ByVal value As String)
            _greetingmorning = value
        End Set
    End Property
    <DisplayName("Afternoon greeting"), Category("Greetings"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("False"), DesignOnly(False), Description("")> _
Public Property afternoon() As String
        Get
            Return _greetingafternoon
        End Get
        Set(ByVal value As String)
            _greetingafternoon = value
        End Set
    End Property
    <DisplayName("Evening greeting"), Category("Greetings"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("False"), DesignOnly(False), Description("")> _
Public Property evening() As String
        Get
            Return _greetingevening
        End Get
        Set(ByVal value As String)
            _greetingevening = value
        End Set
    End Property
    ''' <summary>
    ''' Category groups the lock and kiosk settings together in the grid; each is a plain stored
    ''' flag or text with no link to the others in this class.
    ''' </summary>
    <DisplayName("Prevent EasyDesktop from unloading"), Category("Administrator Lock / Kiosk Mode"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
Public Property preventexit() As Boolean
        Get
            Return _preventexit
        End Get
        Set(ByVal value As Boolean)
            _preventexit = value
        End Set
    End Property
    <DisplayName("Force full screen / prevent resizing"), Category("Administrator Lock / Kiosk Mode"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
        Public Property forcefull() As Boolean
        Get
            Return _forcefull
        End Get
        Set(ByVal value As Boolean)
            _forcefull = value
        End Set
    End Property
    <DisplayName("Enable kiosk mode"), Category("Administrator Lock / Kiosk Mode"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("True"), DesignOnly(False), Description("")> _
Public Property kioskmode() As Boolean
        Get
            Return _kioskmode
        End Get
        Set(ByVal value As Boolean)
            _kioskmode = value
        End Set
    End Property

    ''' <summary>
    ''' Free text kept as given, with no length limit or check.
    ''' </summary>
    <DisplayName("Kiosk message (appears at top of screen)"), Category("Administrator Lock / Kiosk Mode"), Browsable(True), [ReadOnly](False), Bindable(False), DefaultValue("False"), DesignOnly(False), Description("")> _
Public Property kioskmessage() As String
        Get
            Return _kioskmessage
        End Get
        Set(ByVal value As String)
            _kioskmessage = value
        End Set
    End Property


End Class
