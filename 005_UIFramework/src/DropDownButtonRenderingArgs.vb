''' <summary>
''' Carries the values needed to draw a drop-down button as one immutable object: the constructor
''' copies its eleven arguments into private fields, and read-only properties hand them back
''' unchanged. Nothing is validated or derived, so any check on bounds, colors or Nothing belongs to
''' the caller or to the code that reads these values. Rectangle and Color are structures and are
''' stored as copies, while Image and Font keep the caller's references.
''' </summary>
Public NotInheritable Class DropDownButtonRenderingArgs
    Private rctBounds As Rectangle
    Private imgImage As Image
    Private clrForeColor As Color
    Private clrBackColor As Color
    Private strText As String
    Private rctImageBounds As Rectangle
    Private fntFont As Font
    Private bFocused As Boolean
    Private tffFlags As TextFormatFlags
    ''' <summary>
    ''' Stored beside clrBackColor but not applied here; whether BackColor is honoured is left to
    ''' whoever reads EnableBackColor.
    ''' </summary>
    Private bEnableBackColor As Boolean
    Private rctControlBounds As Rectangle

    ''' <summary>
    ''' Arguments are positional, and their order differs from the field order; bounds, imageBounds
    ''' and controlBounds are all Rectangle, so swapping two of them compiles and only shows up as
    ''' misplaced drawing.
    ''' </summary>
    Public Sub New(ByVal text As String, ByVal font As Font, ByVal bounds As Rectangle, ByVal image As Image, imageBounds As Rectangle, ByVal foreColor As Color, ByVal backColor As Color, ByVal textFormatFlags As TextFormatFlags, ByVal focused As Boolean, ByVal enableBackColor As Boolean, ByVal controlBounds As Rectangle)
        rctBounds = bounds
        strText = text
        clrForeColor = foreColor
        clrBackColor = backColor
        rctImageBounds = imageBounds
        imgImage = image
        fntFont = font
        tffFlags = textFormatFlags
        bFocused = focused
        bEnableBackColor = enableBackColor
        rctControlBounds = controlBounds
        'die Eigenschaften entsprechend zuweisen
    End Sub

    Public ReadOnly Property ControlBounds() As Rectangle
        Get
            Return rctControlBounds
        End Get
    End Property

    Public ReadOnly Property EnableBackColor() As Boolean
        Get
            Return bEnableBackColor
        End Get
    End Property

    Public ReadOnly Property TextFormatFlags() As TextFormatFlags
        Get
            Return tffFlags
        End Get
    End Property

    Public ReadOnly Property Focused() As Boolean
        Get
            Return bFocused
        End Get
    End Property

    Public ReadOnly Property Bounds() As Rectangle
        Get
            Return rctBounds
        End Get
    End Property

    Public ReadOnly Property ImageBounds() As Rectangle
        Get
            Return rctImageBounds
        End Get
    End Property

    Public ReadOnly Property ForeColor() As Color
        Get
            Return clrForeColor
        End Get
    End Property

    Public ReadOnly Property BackColor() As Color
        Get
            Return clrBackColor
        End Get
    End Property

    Public ReadOnly Property Text() As String
        Get
            Return strText
        End Get
    End Property

    Public ReadOnly Property Font() As Font
        Get
            Return fntFont
        End Get
    End Property

    Public ReadOnly Property Image() As Image
        Get
            Return imgImage
        End Get
    End Property
End Class
