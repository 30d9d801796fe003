' Holds the application's saved preferences as a serializable tree of settings objects: window
' state, editor size, printer page setup, header panel, arithmetic operator symbols, tree folder
' state and two default font names. Each nested object is created by its field initializer, and
' the constructor then writes the starting defaults into them. Binary serialization of this class
' needs every nested type to be serializable too.
Namespace WelreNia
<Serializable()> _
Public Class CAppSettings

#Region " Private Declarations "
	Private _strModuleName As String = "CApprSettings"

	' Declare member variables
	Private _objMainWindow As New CWindow
	Private _objEditorSize As New CSize
	Private _objHeader As New CHeaderSettings
	Private _objPrinterSettings As New CPrinterSettings
	Private _objOperators As New COperators
	Private _objTreeview As New CTreeviewFolders
	Private _defaultInterfaceFont As String = "Verdana"
	Private _defaultWorksheetFont As String = "Arial"

#End Region

#Region " Public Properties "
	' Application settings 
	Public Property MainWindow() As CWindow
		Get
			Return _objMainWindow
		End Get
		Set(ByVal Value As CWindow)
			' Setters keep whatever reference is passed, Nothing included; replacing an object
			' drops the defaults New placed in the old one.
			_objMainWindow = Value
		End Set
	End Property

	Public Property EditorSize() As CSize
		Get
			Return _objEditorSize
		End Get
		Set(ByVal Value As CSize)
			_objEditorSize = Value
		End Set
	End Property

	Public Property PrinterSettings() As CPrinterSettings
		Get
			Return _objPrinterSettings
		End Get
		Set(ByVal Value As CPrinterSettings)
			_objPrinterSettings = Value
		End Set
	End Property

	Public Property Header() As CHeaderSettings
		Get
			Return _objHeader
		End Get
		Set(ByVal Value As CHeaderSettings)
			_objHeader = Value
		End Set
	End Property

	Public Property Operators() As COperators
		Get
			Return _objOperators
		End Get
		Set(ByVal Value As COperators)
			_objOperators = Value
		End Set
	End Property

	Public Property Treeview() As CTreeviewFolders
		Get
			Return _objTreeview
		End Get
		Set(ByVal Value As CTreeviewFolders)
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

#End Region

	' Create instance of settings
	Public Sub New()

		' Set window and printer settings
		Me.MainWindow.WindowState = FormWindowState.Maximized
		' Margins start at 80 on each side, with Letter paper and Landscape off.
		Me.PrinterSettings.Margins.Top = 80
		Me.PrinterSettings.Margins.Bottom = 80
		Me.PrinterSettings.Margins.Left = 80
		Me.PrinterSettings.Margins.Right = 80
		Me.PrinterSettings.PaperName = "Letter"
		Me.PrinterSettings.Landscape = "False"
		Me.EditorSize.Height = 400
		Me.EditorSize.Width = 600

		' Set operators
		Me.Operators.Addition = "+"
		Me.Operators.Subtraction = "-"
		' Multiplication and division use the × and ÷ characters rather than ASCII symbols.
		Me.Operators.Multiplication = "×"
		Me.Operators.Division = "÷"

		' Set header information
		Me.Header.PanelVisible = True

		' Set folders
		Me.Treeview.Folder1IsExpanded = True
		Me.Treeview.Folder2IsExpanded = True

	End Sub

End Class
End Namespace
