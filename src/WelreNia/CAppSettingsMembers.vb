' Holds the serializable settings data: operator symbols, printer choice with margins, paper and
' orientation, window size, location and state, and folder expansion flags. Each class is a bag of
' properties over private fields, with no logic beyond storing values, except CSize, which clamps
' negatives on read. Nested objects such as CMargins, CLocation and CSize are created along with
' their owner, so a new settings object has non-null children until a setter replaces them.
Namespace WelreNia
#Region "Menu"
''' <summary>
''' All operator symbols used.
''' </summary>
<Serializable()> _
Public Class COperators
    ''' <summary>
    ''' These start as empty strings rather than Nothing, so a new instance returns a string for
    ''' every operator before any setter runs.
    ''' </summary>
    Private _strAddition As String = ""
    Private _strSubtraction As String = ""
    Private _strMultiplication As String = ""
    Private _strDivision As String = ""

    Public Property Addition() As String
        Get
            Return _strAddition
        End Get
        Set(ByVal Value As String)
            _strAddition = Value
        End Set
    End Property
    Public Property Subtraction() As String
        Get
            Return _strSubtraction
        End Get
        Set(ByVal Value As String)
            _strSubtraction = Value
        End Set
    End Property
    Public Property Multiplication() As String
        Get
            Return _strMultiplication
        End Get
        Set(ByVal Value As String)
            _strMultiplication = Value
        End Set
    End Property
    Public Property Division() As String
        Get
            Return _strDivision
        End Get
        Set(ByVal Value As String)
            _strDivision = Value
        End Set
    End Property
End Class
#End Region

#Region "Printer Settings"
''' <summary>
''' All printer settings.
''' </summary>
<Serializable()> _
Public Class CPrinterSettings
    ''' <summary>
    ''' There is no initializer here, so PrinterName returns Nothing until it is set, unlike
    ''' PaperName.
    ''' </summary>
    Private _strPrinterName As String
    ''' <summary>
    ''' The setter accepts any CMargins instance, including Nothing, and replaces this default
    ''' object.
    ''' </summary>
    Private _objMargins As New CMargins
    Private _strPaperName As String = ""
    ''' <summary>
    ''' False by default, so a new instance reports portrait orientation.
    ''' </summary>
    Private _blnLandscape As Boolean = False
    Public Property PrinterName() As String
        Get
            Return _strPrinterName
        End Get
        Set(ByVal Value As String)
            _strPrinterName = Value
        End Set
    End Property
    Public Property Margins() As CMargins
        Get
            Return _objMargins
        End Get
        Set(ByVal Value As CMargins)
            _objMargins = Value
        End Set
    End Property
    Public Property PaperName() As String
        Get
            Return _strPaperName
        End Get
        Set(ByVal Value As String)
            _strPaperName = Value
        End Set
    End Property
    Public Property Landscape() As Boolean
        Get
            Return _blnLandscape
        End Get
        Set(ByVal Value As Boolean)
            _blnLandscape = Value
        End Set
    End Property
End Class
#End Region

#Region "Size"
''' <summary>
''' Width and height; negative values are returned as 0.
''' </summary>
<Serializable()> _
Public Class CSize
    ''' <summary>
    ''' The raw value is stored unchanged, and only the getters clamp it. For example, setting Width
    ''' to -5 stores -5 and Width then returns 0, while setting 640 returns 640.
    ''' </summary>
    Private _intWidth As Integer = 0
    Private _intHeight As Integer = 0
    Public Property Width() As Integer
        Get
            ' Zero is the floor, so callers never read a negative size even if one was assigned.
            If _intWidth < 0 Then
                Return 0
            Else
                Return _intWidth
            End If
        End Get
        Set(ByVal Value As Integer)
            _intWidth = Value
        End Set
    End Property
    Public Property Height() As Integer
        Get
            If _intHeight < 0 Then
                Return 0
            Else
                Return _intHeight
            End If
        End Get
        Set(ByVal Value As Integer)
            _intHeight = Value
        End Set
    End Property
End Class
#End Region

#Region "Treeview"
''' <summary>
''' What folders are expanded.
''' </summary>
Public Class CTreeviewFolders
    ''' <summary>
    ''' Both flags default to False, so a new instance reports every folder as collapsed.
    ''' </summary>
    Private _blnFolder1IsExpanded As Boolean
    Private _blnFolder2IsExpanded As Boolean
    Public Property Folder1IsExpanded() As Boolean
        Get
            Return _blnFolder1IsExpanded
        End Get
        Set(ByVal Value As Boolean)
            _blnFolder1IsExpanded = Value
        End Set
    End Property
    Public Property Folder2IsExpanded() As Boolean
        Get
            Return _blnFolder2IsExpanded
        End Get
        Set(ByVal Value As Boolean)
            _blnFolder2IsExpanded = Value
        End Set
    End Property
End Class
#End Region

#Region "Windows"
''' <summary>
''' Holds all window properties
''' </summary>
<Serializable()> _
Public Class CWindow
    ''' <summary>
    ''' These are created here so Location and Size are usable on a fresh CWindow without first
    ''' assigning them.
    ''' </summary>
    Private _objLocation As New CLocation
    Private _objSize As New CSize
    ''' <summary>
    ''' A FormWindowState value is kept as an Integer, with Normal as the default. Assigning it back
    ''' to a form's WindowState needs a conversion to the enum under Option Strict.
    ''' </summary>
    Private _intWindowState As Integer = FormWindowState.Normal
    ''' <summary>
    ''' Size of the window.
    ''' </summary>
    Public Property Size() As CSize
        Get
            Return _objSize
        End Get
        Set(ByVal Value As CSize)
            _objSize = Value
        End Set
    End Property
    ''' <summary>
    ''' Location of the window.
    ''' </summary>
    Public Property Location() As CLocation
        Get
            Return _objLocation
        End Get
        Set(ByVal Value As CLocation)
            _objLocation = Value
        End Set
    End Property
    Public Property WindowState() As Integer
        Get
            Return _intWindowState
        End Get
        Set(ByVal Value As Integer)
            ' Any Integer is accepted, with no check that it matches a FormWindowState member.
            _intWindowState = Value
        End Set
    End Property
End Class
#End Region
End Namespace
