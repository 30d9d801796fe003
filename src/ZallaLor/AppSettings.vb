' Defines the saved-settings model. AppSettings is the root and owns one each of Window,
' ActivitySize, HeaderSettings, PrinterAttributes, Operators and TreeViewFolders, which in turn
' hold Location, ActivitySize and Margins objects. Each class is a property bag with a
' parameterless constructor and read-write public properties over private fields, a shape that
' lets the whole graph be written and read back. Nested objects are created by field initializers,
' so the AppSettings constructor can fill defaults by writing straight through them. Location and
' ActivitySize getters clamp negative stored values to zero, while every other property returns
' exactly what was set.
Imports System.Xml.Serialization

Namespace ZallaLor
''' <summary>
''' Holds location information for a window.
''' </summary>
''' <remarks>Created for serialization purposes.</remarks>
<Serializable()> _
Public Class Location
    
    ''' <summary>
    ''' Holds the raw value as assigned, which may be negative, because only the getter clamps.
    ''' </summary>
    Private _intLeft As Integer
    ''' <summary>
    ''' Left property.
    ''' </summary>
    Public Property Left() As Integer
        Get
            ' Reading clamps without changing the field: after Left = -8 the field still holds -8
            ' but Left returns 0, so anything that saves the value through this getter writes 0.
            If _intLeft < 0 Then
                Return 0
            Else
                Return _intLeft
            End If
        End Get
        Set(ByVal Value As Integer)
            _intLeft = Value
        End Set
    End Property

    Private _intTop As Integer
    ''' <summary>
    ''' Top property.
    ''' </summary>
    Public Property Top() As Integer
        Get
            ' Same clamp as Left: a stored Top of -5 reads back as 0, while 0 and positive values
            ' pass through unchanged.
            If _intTop < 0 Then
                Return 0
            Else
                Return _intTop
            End If
        End Get
        Set(ByVal Value As Integer)
            _intTop = Value
        End Set
    End Property

End Class

''' <summary>
''' Holds operator information.
''' </summary>
''' <remarks>This class exists for serialization purposes.</remarks>
<Serializable()> _
Public Class Operators
    ''' <summary>
    ''' Operator symbols start empty here, and AppSettings' constructor replaces all four with +, -,
    ''' × and ÷, so a bare Operators instance has no symbols.
    ''' </summary>
    Private _strAddition As String = ""
    Public Property Addition() As String
        Get
            Return _strAddition
        End Get
        Set(ByVal Value As String)
            _strAddition = Value
        End Set
    End Property

    Private _strSubtraction As String = ""
    Public Property Subtraction() As String
        Get
            Return _strSubtraction
        End Get
        Set(ByVal Value As String)
            _strSubtraction = Value
        End Set
    End Property

    Private _strMultiplication As String = ""
    Public Property Multiplication() As String
        Get
            Return _strMultiplication
        End Get
        Set(ByVal Value As String)
            _strMultiplication = Value
        End Set
    End Property

    Private _strDivision As String = ""
    Public Property Division() As String
        Get
            Return _strDivision
        End Get
        Set(ByVal Value As String)
            _strDivision = Value
        End Set
    End Property

End Class

''' <summary>
''' Holds header information.
''' </summary>
''' <remarks>Created for serialization purposes.</remarks>
<Serializable()> _
Public Class HeaderSettings
    ''' <summary>
    ''' Header text starts as an empty string rather than Nothing.
    ''' </summary>
    Private _strText As String = ""
    Public Property Text() As String
        Get
            Return _strText
        End Get
        Set(ByVal Value As String)
            _strText = Value
        End Set
    End Property
End Class

''' <summary>
''' Holds the top, bottom, left, right margins values.
''' </summary>
''' <remarks>This class exists for serialization purposes.</remarks>
<Serializable()> _
Public Class Margins

    ''' <summary>
    ''' Unlike Location and ActivitySize, these getters do no clamping, so a negative margin is
    ''' returned as stored; AppSettings sets all four to 80.
    ''' </summary>
    Private _intTop As Integer
    Public Property Top() As Integer
        Get
            Return _intTop
        End Get
        Set(ByVal Value As Integer)
            _intTop = Value
        End Set
    End Property

    Private _intBottom As Integer
    Public Property Bottom() As Integer
        Get
            Return _intBottom
        End Get
        Set(ByVal Value As Integer)
            _intBottom = Value
        End Set
    End Property

    Private _intLeft As Integer
    Public Property Left() As Integer
        Get
            Return _intLeft
        End Get
        Set(ByVal Value As Integer)
            _intLeft = Value
        End Set
    End Property

    Private _intRight As Integer
    Public Property Right() As Integer
        Get
            Return _intRight
        End Get
        Set(ByVal Value As Integer)
            _intRight = Value
        End Set
    End Property
End Class

''' <summary>
''' Holds the printer information.
''' </summary>
''' <remarks>Created for serialization purposes.</remarks>
<Serializable()> _
Public Class PrinterAttributes
    ''' <summary>
    ''' Has no initializer, so PrinterName stays Nothing until assigned, whereas PaperName starts as
    ''' an empty string and AppSettings sets it to Letter.
    ''' </summary>
    Private _strPrinterName As String
    Public Property PrinterName() As String
        Get
            Return _strPrinterName
        End Get
        Set(ByVal Value As String)
            _strPrinterName = Value
        End Set
    End Property

    ''' <summary>
    ''' Created along with the object, so Margins is not Nothing unless a caller assigns Nothing
    ''' through the setter; AppSettings' constructor relies on this when it writes the four margins.
    ''' </summary>
    Private _objMargins As New Margins
    Public Property Margins() As Margins
        Get
            Return _objMargins
        End Get
        Set(ByVal Value As Margins)
            _objMargins = Value
        End Set
    End Property

    Private _strPaperName As String = ""
    Public Property PaperName() As String
        Get
            Return _strPaperName
        End Get
        Set(ByVal Value As String)
            _strPaperName = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts False, and AppSettings assigns False explicitly as well.
    ''' </summary>
    Private _blnLandscape As Boolean
    Public Property Landscape() As Boolean
        Get
            Return _blnLandscape
        End Get
        Set(ByVal Value As Boolean)
            _blnLandscape = Value
        End Set
    End Property
End Class

''' <summary>
''' Holds size information.
''' </summary>
''' <remarks>Created for serialization purposes.</remarks>
<Serializable()> _
Public Class ActivitySize
    ''' <summary>
    ''' Stored as given, with the getter clamping negatives: Width = -20 reads back as 0, while 600
    ''' reads back as 600.
    ''' </summary>
    Private _intWidth As Integer
    Public Property Width() As Integer
        Get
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

    Private _intHeight As Integer
    Public Property Height() As Integer
        Get
            ' Height clamps the same way as Width.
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

''' <summary>
''' Holds the folders opened in the treeview for the explorer window.
''' </summary>
''' <remarks>Created for serialization purposes.</remarks>
<Serializable()> _
Public Class TreeViewFolders

    ''' <summary>
    ''' Four independent flags. A plain TreeViewFolders starts with all of them False, but
    ''' AppSettings' constructor sets all four True, so the starting values depend on which object
    ''' created the instance.
    ''' </summary>
    Private _blnFolder1IsExpanded As Boolean
    Public Property Folder1IsExpanded() As Boolean
        Get
            Return _blnFolder1IsExpanded
        End Get
        Set(ByVal Value As Boolean)
            _blnFolder1IsExpanded = Value
        End Set
    End Property

    Private _blnFolder2IsExpanded As Boolean
    Public Property Folder2IsExpanded() As Boolean
        Get
            Return _blnFolder2IsExpanded
        End Get
        Set(ByVal Value As Boolean)
            _blnFolder2IsExpanded = Value
        End Set
    End Property

    Private _blnFolder3IsExpanded As Boolean
    Public Property Folder3IsExpanded() As Boolean
        Get
            Return _blnFolder3IsExpanded
        End Get
        Set(ByVal Value As Boolean)
            _blnFolder3IsExpanded = Value
        End Set
    End Property

    Private _blnFolder4IsExpanded As Boolean
    Public Property Folder4IsExpanded() As Boolean
        Get
            Return _blnFolder4IsExpanded
        End Get
        Set(ByVal Value As Boolean)
            _blnFolder4IsExpanded = Value
        End Set
    End Property
End Class

''' <summary>
''' Holds settings for the main window of the application.
''' </summary>
''' <remarks>This class exists for serialization purposes.</remarks>
<Serializable()> _
Public Class Window

#Region "Private Properties"

    ''' <summary>
    ''' Location and Size are created here, so a new Window never has Nothing children, and their
    ''' getters apply the negative-to-zero clamp to position and size.
    ''' </summary>
    Private _objLocation As New Location
    Private _objSize As New ActivitySize
    ''' <summary>
    ''' Kept as a plain Integer rather than the enum type; AppSettings assigns
    ''' FormWindowState.Maximized, which widens to its integer value 2.
    ''' </summary>
    Private _intWindowState As Integer

#End Region

#Region "Public Properties"

    Public Property Size() As ActivitySize
        Get
            Return _objSize
        End Get
        Set(ByVal Value As ActivitySize)
            _objSize = Value
        End Set
    End Property

    Public Property Location() As Location
        Get
            Return _objLocation
        End Get
        Set(ByVal Value As Location)
            _objLocation = Value
        End Set
    End Property

    Public Property WindowState() As Integer
        Get
            Return _intWindowState
        End Get
        Set(ByVal Value As Integer)
            _intWindowState = Value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Holds saved settings for the application.
''' </summary>
''' <remarks>Created for serialization purposes.</remarks>
<Serializable()> _
Public Class AppSettings

#Region "Private Properties"

    ''' <summary>
    ''' Each nested settings object is created here, before the constructor body runs, which is what
    ''' lets New() assign through paths such as MainWindow.Size.Height without a Nothing check.
    ''' </summary>
    Private _objMainWindow As New Window
    Private _objEditorSize As New ActivitySize
    Private _objHeader As New HeaderSettings
    Private _objPrinterSettings As New PrinterAttributes
    Private _objOperators As New Operators
    Private _objTreeview As New TreeViewFolders
    ''' <summary>
    ''' Font names are kept as strings, not Font objects, and these initial names stay unless
    ''' changed through the setters.
    ''' </summary>
    Private _defaultInterfaceFont As String = "Verdana"
    Private _defaultWorksheetFont As String = "Arial"
    Private _largeToolStripIcons As Boolean = True
    ''' <summary>
    ''' Has no initializer and is not set by the constructor, so it holds the Color structure's
    ''' default, Color.Empty, until assigned.
    ''' </summary>
    Private _specialControlColor As System.Drawing.Color
    ''' <summary>
    ''' Both pane flags start False, because neither an initializer nor the constructor sets them.
    ''' </summary>
    Private _headerPaneVisible As Boolean
    Private _activitiesPaneVisible As Boolean
    ''' <summary>
    ''' The initial width of 205 comes only from this initializer; the constructor leaves it alone,
    ''' and the setter accepts any value, including zero or negative.
    ''' </summary>
    Private _activitiesPaneWidth As Integer = 205

#End Region

#Region "Public Properties"

    Public Property MainWindow() As Window
        Get
            Return _objMainWindow
        End Get
        Set(ByVal Value As Window)
            _objMainWindow = Value
        End Set
    End Property

    Public Property EditorSize() As ActivitySize
        Get
            Return _objEditorSize
        End Get
        Set(ByVal Value As ActivitySize)
            _objEditorSize = Value
        End Set
    End Property

    Public Property PrinterSettings() As PrinterAttributes
        Get
            Return _objPrinterSettings
        End Get
        Set(ByVal Value As PrinterAttributes)
            _objPrinterSettings = Value
        End Set
    End Property

    Public Property Header() As HeaderSettings
        Get
            Return _objHeader
        End Get
        Set(ByVal Value As HeaderSettings)
            _objHeader = Value
        End Set
    End Property

    Public Property Operators() As Operators
        Get
            Return _objOperators
        End Get
        Set(ByVal Value As Operators)
            _objOperators = Value
        End Set
    End Property

    Public Property TreeView() As TreeViewFolders
        Get
            Return _objTreeview
        End Get
        Set(ByVal Value As TreeViewFolders)
            _objTreeview = Value
        End Set
    End Property

    Public Property DefaultInterfaceFont() As String
        Get
            Return _defaultInterfaceFont
        End Get
        Set(ByVal Value As String)
            _defaultInterfaceFont = Value
        End Set
    End Property

    Public Property DefaultWorksheetFont() As String
        Get
            Return _defaultWorksheetFont
        End Get
        Set(ByVal Value As String)
            _defaultWorksheetFont = Value
        End Set
    End Property

    Public Property LargeToolStripIcons() As Boolean
        Get
            Return _largeToolStripIcons
        End Get
        Set(ByVal Value As Boolean)
            _largeToolStripIcons = Value
        End Set
    End Property

    Public Property SpecialControlColor() As System.Drawing.Color
        Get
            Return _specialControlColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            _specialControlColor = Value
        End Set
    End Property

    Public Property HeaderPaneVisible() As Boolean
        Get
            Return _headerPaneVisible
        End Get
        Set(ByVal Value As Boolean)
            _headerPaneVisible = Value
        End Set
    End Property

    Public Property ActivitiesPaneVisible() As Boolean
        Get
            Return _activitiesPaneVisible
        End Get
        Set(ByVal Value As Boolean)
            _activitiesPaneVisible = Value
        End Set
    End Property

    Public Property ActivitiesPaneWidth() As Integer
        Get
            Return _activitiesPaneWidth
        End Get
        Set(ByVal Value As Integer)
            _activitiesPaneWidth = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Writes defaults into the nested objects made by the field initializers; assigning a new
    ''' nested object later through a setter replaces these defaults.
    ''' </summary>
    Public Sub New()
        'Set defaults values
        Me.MainWindow.WindowState = FormWindowState.Maximized
        ' Both values are positive, so the ActivitySize getters return 400 and 600 unchanged.
        Me.MainWindow.Size.Height = 400
        Me.MainWindow.Size.Width = 600
        ' All four margins start at 80, and Margins applies no range checks.
        Me.PrinterSettings.Margins.Top = 80
        Me.PrinterSettings.Margins.Bottom = 80
        Me.PrinterSettings.Margins.Left = 80
        Me.PrinterSettings.Margins.Right = 80
        ' Overrides PaperName's empty initializer, while PrinterName is left as Nothing.
        Me.PrinterSettings.PaperName = "Letter"
        Me.PrinterSettings.Landscape = False
        ' EditorSize is a separate ActivitySize from MainWindow.Size, given the same 600 by 400
        ' defaults.
        Me.EditorSize.Height = 400
        Me.EditorSize.Width = 600
        Me.Operators.Addition = "+"
        Me.Operators.Subtraction = "-"
        ' Multiplication and division use the characters × and ÷, not * and /.
        Me.Operators.Multiplication = "×"
        Me.Operators.Division = "÷"
        ' Overrides the False starting values in TreeViewFolders so that all four flags begin
        ' True.
        Me.TreeView.Folder1IsExpanded = True
        Me.TreeView.Folder2IsExpanded = True
        Me.TreeView.Folder3IsExpanded = True
        Me.TreeView.Folder4IsExpanded = True
    End Sub

#End Region

End Class
End Namespace
