' Stand-in for the commercial DevComponents DotNetBar library, written from the program's callers.
' The enumerations the program names (values as its designer code uses them).

Namespace DevComponents.DotNetBar
    ''' <summary>
    ''' Enumerations that stand in for those of the DotNetBar control library and its editor
    ''' namespaces, with the members this program's forms use. A member without a written value
    ''' takes its position from zero. Only eBorderSide and eTaskDialogButton are marked as flags,
    ''' with one bit per member, so their values can be joined with Or; for example, eBorderSide.All
    ''' is 15, which is Left, Right, Top and Bottom together.
    ''' </summary>
    Public Enum ImageAlignment
        [Default]
        TopLeft
        TopCenter
        TopRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomLeft
        BottomCenter
        BottomRight
    End Enum
    <Flags()> Public Enum eBorderSide
        None = 0
        Left = 1
        Right = 2
        Top = 4
        Bottom = 8
        All = 15
    End Enum
    Public Enum eBorderType
        None
        SingleLine
        DoubleLine
        Raised
        RaisedInner
        Sunken
        Etched
        Bump
        Tab
    End Enum
    Public Enum eBubbleButtonAlignment
        Top
        Bottom
        Near
        Center
        Far
    End Enum
    Public Enum eButtonColor
        None
        OrangeWithBackground
        BlueWithBackground
        BlueOrb
        Magenta
        Office2010BaseAlt
        Flat
        Office2007WithBackground
        Office2010WithBackground
    End Enum
    Public Enum eButtonStyle
        [Default]
        TextOnlyAlways
        ImageAndText
    End Enum
    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
    End Enum
    Public Enum eCircularProgressType
        Line
        Dot
        Pie
        Spoke
        Donut
    End Enum
    Public Enum eColorSchemePart
        None
        PanelText
        PanelBackground
        PanelBorder
        PanelBackground2
        BarBackground
        BarDockedBorder
        BarBackground2
        ItemText
        ItemBackground2
        ItemBackground
        ItemPressedBackground
        ItemPressedBackground2
        ItemPressedBorder
        ItemPressedText
        ItemHotBackground
        ItemHotBorder
        ItemHotText
        ItemBorder
        DockSiteBackColor
        BarDockedText
        BarText
    End Enum
    Public Enum eCornerType
        Inherit
        Square
        Rounded
        Rectangular
        Diagonal
    End Enum
    Public Enum eDockSide
        None
        Left
        Right
        Top
        Bottom
        Document
    End Enum
    Public Enum eDotNetBarStyle
        OfficeXP = 0
        Office2000 = 1
        VS2005 = 2
        Office2003 = 3
        Office2007 = 4
        StyleManagerControlled = 5
        Windows7 = 6
        Office2010 = 7
        Metro = 8
        VS2010 = 9
        OfficeMobile2014 = 10
    End Enum
    Public Enum eEventSource
        Code
        Mouse
        Keyboard
    End Enum
    Public Enum eImagePosition
        Left
        Right
        Top
        Bottom
    End Enum
    Public Enum eItemAlignment
        Near
        Center
        Far
    End Enum
    Public Enum eMenuVisibility
        VisibleAlways
        VisibleIfRecentlyUsed
    End Enum
    Public Enum eOrientation
        Horizontal
        Vertical
    End Enum
    Public Enum eScrollBarAppearance
        [Default]
        ApplicationScroll
    End Enum
    Public Enum eShortcut
        None = 0
        F1 = Keys.F1
        F2 = Keys.F2
        F3 = Keys.F3
        F4 = Keys.F4
        F5 = Keys.F5
        AltDown = Keys.Alt Or Keys.Down
        AltDownArrow = Keys.Alt Or Keys.Down Or &H100000
    End Enum
    Public Enum eStyle
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2010Silver
        Office2010Blue
        Office2010Black
        Windows7Blue
        Metro
    End Enum
    Public Enum eStyleBackgroundImage
        Stretch
        Center
        Tile
        TopLeft
        TopRight
        BottomLeft
        BottomRight
    End Enum
    Public Enum eStyleBorderType
        None
        Solid
        Dash
        Dot
        DashDot
        DashDotDot
        [Double]
        Etched
        Inset
        Outset
    End Enum
    Public Enum eStyleTextAlignment
        Near
        Center
        Far
    End Enum
    Public Enum eSuperTabStyle
        Office2007
        Office2010BackstageBlue
        WinMediaPlayer12
    End Enum
    Public Enum eTabItemColor
        [Default]
        Blue
        Teal
        ExtraStylesOrange
    End Enum
    Public Enum eTabLayoutType
        FitContainer
        FixedWithNavigationBox
        MultiLine
    End Enum
    Public Enum eTabStripAlignment
        Top
        Bottom
        Left
        Right
    End Enum
    Public Enum eTabStripStyle
        Flat
        Office2007Document
        Metro
    End Enum
    <Flags()> Public Enum eTaskDialogButton
        None = 0
        Ok = 1
        Yes = 2
        No = 4
        Cancel = 8
        Retry = 16
        Close = 32
    End Enum
    Public Enum eTaskDialogIcon
        None
        Information
        Exclamation
        ShieldQuestion
        [Stop]
        Help
    End Enum
    Public Enum eTaskDialogResult
        None
        Ok
        Yes
        No
        Cancel
        Retry
        Close
    End Enum
    Public Enum eToastGlowColor
        None
        Red
        Orange
        Green
        Blue
        Bittersweet
    End Enum
    Public Enum eToastPosition
        TopLeft
        TopCenter
        TopRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomLeft
        BottomCenter
        BottomRight
    End Enum
    Public Enum eTooltipColor
        [Default]
        Yellow
        Lemon
        Gray
        System
        Blue
        Office2007
        Red
        Aqua
        XP
    End Enum
    Public Enum eWatermarkBehavior
        HideOnFocus
        HideNonEmpty
    End Enum
    Public Enum eWizardButtonState
        Auto
        [True]
        [False]
    End Enum
    Public Enum eWizardPageChangeSource
        Code
        NextButton
        BackButton
    End Enum
    Public Enum eWizardStyle
        [Default]
        Office2007
    End Enum
End Namespace

Namespace DevComponents.DotNetBar.Controls
    Public Enum eScrollBarVisibility
        [Default]
        Visible
        Hidden
    End Enum
    Public Enum eSlideSide
        Left
        Right
        Top
        Bottom
    End Enum
End Namespace

Namespace DevComponents.DotNetBar.Metro
    Public Enum eExpandDirection
        [Default]
        Top
        Bottom
    End Enum
    Public Enum eMetroTileColor
        [Default]
        Purple
        Orange
        Green
        Red
        Blue
        ColorOrangeRed
        Skyblue
        BlueAccent
        DarkRed
        Lime
        Teal
        Pink
        Violet
        RoyalBlue
        Gray
        Yellow
        Brown
        ColorAmber
        ColorGreenDark
        ColorMaroon
        ColorGold
        ColorRed
        ColorBurntSienna
        ColorMagneta
        ColorLightBlue
        ColorSeaGreen
        LimeGreen
        LightOrange
    End Enum
End Namespace

Namespace DevComponents.Editors
    Public Enum eDateTimePickerFormat
        [Long] = 1
        [Short] = 2
        Time = 4
        Custom = 8
        ShortTime = 16
        LongTime = 32
    End Enum
    Public Enum eHorizontalAlignment
        Left
        Center
        Right
    End Enum
End Namespace

Namespace DevComponents.Editors.DateTimeAdv
    Public Enum eDateTimeSelectorVisibility
        DateSelector
        TimeSelector
        Both
    End Enum
    Public Enum eTimeSelectorFormat
        System
        Time12H
        Time24Hour
    End Enum
End Namespace
