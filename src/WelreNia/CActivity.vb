' Builds and manages one printable activity of five-column cards and call sheets, chosen by its
' activity name, and keeps that activity's settings in an XML file under the application data
' folder. The constructor picks a UI object, an operations object and a settings object for the
' name, restores saved settings if the file reads cleanly, then creates the five data columns and
' five sub-columns. Generate runs the whole chain: fill data columns from generated operations,
' build pages, pick a random subset per column for captions, show and redraw the page. Close saves
' the settings back to the same file the constructor reads. UI values are read through late-bound
' Object members, so mismatched names fail only at run time.
Imports System.IO
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Xml
Imports System.Xml.Serialization
Namespace WelreNia
Public Class CActivity
    ''' <summary>
    ''' Passed to MExceptionHandler.HandleException by every handler in the class so reported errors
    ''' carry this module's name.
    ''' </summary>
    Private _strModuleName As String = "CActivity"
    Private _intIndex As Integer = 0
    Private _strActivityName As String = ""
    Private _strActivityTitle As String = ""
    Private _strActivityFilePath As String
    Private _objDocument As CDocument
    Private _objMyGraphics As Graphics
    ''' <summary>
    ''' The full item set per column; LoadDataColumnValues writes up to 20 items into each of the
    ''' five columns created in CreateDataColumns.
    ''' </summary>
    Private _objDataColumns As New CDataColumnCollection
    ''' <summary>
    ''' Same shape as DataColumns but holds only the random subset chosen by LoadSubDataSet, which
    ''' feeds card and call captions.
    ''' </summary>
    Private _objSubDataColumns As New CDataColumnCollection
    ''' <summary>
    ''' Declared as Object, so calls such as Controls.txtNumberOfPages.Text or Controls.GetImage()
    ''' are resolved at run time against whichever UI class the constructor created.
    ''' </summary>
    Private _objControls As Object
    Private _objActivityOps As Object
    Private _objActivitySettings As Object

    ''' <summary>
    ''' Default items per column; TotalDataColumnItems is only set to five times this value once
    ''' GetData or LoadPageData runs, so both start at 10.
    ''' </summary>
    Private _intDataColumnItems As Integer = 10
    Private _intTotalDataColumnItems As Integer = 10
    Private _intNumberOfCallSheets As Integer
    ''' <summary>
    ''' Default headers for columns 0 to 4; LoadDataColumnHeaders copies these five values onto the
    ''' columns.
    ''' </summary>
    Private _strDataColumnHeader0 As String = "B"
    Private _strDataColumnHeader1 As String = "I"
    Private _strDataColumnHeader2 As String = "N"
    Private _strDataColumnHeader3 As String = "G"
    Private _strDataColumnHeader4 As String = "O"

#Region " Properties "
    Property Index() As Integer
        Get
            Index = _intIndex
        End Get
        Set(ByVal value As Integer)
            _intIndex = value
        End Set
    End Property
    Property ActivityName() As String
        Get
            ActivityName = _strActivityName
        End Get
        Set(ByVal value As String)
            _strActivityName = value
        End Set
    End Property
    Property ActivityTitle() As String
        Get
            ActivityTitle = _strActivityTitle
        End Get
        Set(ByVal value As String)
            _strActivityTitle = value
        End Set
    End Property
    Property ActivityFilePath() As String
        Get
            ActivityFilePath = _strActivityFilePath
        End Get
        Set(ByVal Value As String)
            _strActivityFilePath = Value
        End Set
    End Property
    Property Document() As CDocument
        Get
            Document = _objDocument
        End Get
        Set(ByVal Value As CDocument)
            _objDocument = Value
        End Set
    End Property
    Property MyGraphics() As Graphics
        Get
            MyGraphics = _objMyGraphics
        End Get
        Set(ByVal Value As Graphics)
            _objMyGraphics = Value
        End Set
    End Property
    Property DataColumns() As CDataColumnCollection
        Get
            DataColumns = _objDataColumns
        End Get
        Set(ByVal Value As CDataColumnCollection)
            _objDataColumns = Value
        End Set
    End Property
    Property SubDataColumns() As CDataColumnCollection
        Get
            SubDataColumns = _objSubDataColumns
        End Get
        Set(ByVal Value As CDataColumnCollection)
            _objSubDataColumns = Value
        End Set
    End Property
    Property DataColumnItems() As Integer
        Get
            DataColumnItems = _intDataColumnItems
        End Get
        Set(ByVal Value As Integer)
            _intDataColumnItems = Value
        End Set
    End Property
    Property TotalDataColumnItems() As Integer
        Get
            TotalDataColumnItems = _intTotalDataColumnItems
        End Get
        Set(ByVal Value As Integer)
            _intTotalDataColumnItems = Value
        End Set
    End Property
    Property DataColumnHeader0() As String
        Get
            DataColumnHeader0 = _strDataColumnHeader0
        End Get
        Set(ByVal Value As String)
            _strDataColumnHeader0 = Value
        End Set
    End Property
    Property DataColumnHeader1() As String
        Get
            DataColumnHeader1 = _strDataColumnHeader1
        End Get
        Set(ByVal Value As String)
            _strDataColumnHeader1 = Value
        End Set
    End Property
    Property DataColumnHeader2() As String
        Get
            DataColumnHeader2 = _strDataColumnHeader2
        End Get
        Set(ByVal Value As String)
            _strDataColumnHeader2 = Value
        End Set
    End Property
    Property DataColumnHeader3() As String
        Get
            DataColumnHeader3 = _strDataColumnHeader3
        End Get
        Set(ByVal Value As String)
            _strDataColumnHeader3 = Value
        End Set
    End Property
    Property DataColumnHeader4() As String
        Get
            DataColumnHeader4 = _strDataColumnHeader4
        End Get
        Set(ByVal Value As String)
            _strDataColumnHeader4 = Value
        End Set
    End Property
    ''' <summary>
    ''' Holds the activity-specific UI object; an activity name that matches no constructor case
    ''' leaves this Nothing, and later late-bound calls on it then raise exceptions caught by each
    ''' method's handler.
    ''' </summary>
    Property Controls() As Object
        Get
            Controls = _objControls
        End Get
        Set(ByVal Value As Object)
            _objControls = Value
        End Set
    End Property
    Property ActivityOps() As Object
        Get
            ActivityOps = _objActivityOps
        End Get
        Set(ByVal Value As Object)
            _objActivityOps = Value
        End Set
    End Property
    Property ActivitySettings() As Object
        Get
            ActivitySettings = _objActivitySettings
        End Get
        Set(ByVal Value As Object)
            _objActivitySettings = Value
        End Set
    End Property
#End Region

#Region " New Method "
    ''' <summary>
    ''' Builds the activity for one of the recognised names; an unrecognised name gets only a
    ''' document and the data columns, with no UI, operations or settings.
    ''' </summary>
    Public Sub New( _
                    intIndex As Integer, _
                    strActivityName As String, _
                    strActivityTitle As String, _
                    Optional strActivityFilePath As String = "")
        Try
            Index = intIndex
            ActivityName = strActivityName
            ActivityTitle = strActivityTitle
            ActivityFilePath = strActivityFilePath

            ' Assigned before the UI, operations and settings objects are built, so it is already
            ' set on Me when those constructors receive Me.
            Document = New CDocument(Me)

            Select Case ActivityName
                Case "Basic Facts and Operations"
                    Controls = New CBasicFactsUI(Me)
                    ActivityOps = New CBasicFactsOperations(Me)
                    ActivitySettings = New CBasicFactsSettings()

                    ' The settings file path is the application data folder plus the lower-cased
                    ' activity name plus ".xml", the same path Close writes to.
                    Dim strCustomActivitieFilePath As String = MStart.Workspace.ApplicationDataFolder & "\" & ActivityName.ToLower & ".xml"
                    If (System.IO.File.Exists(strCustomActivitieFilePath)) Then
                        Dim objTextReader As System.IO.StreamReader
                        objTextReader = New System.IO.StreamReader(strCustomActivitieFilePath)
                        ' The serializer type must match the settings class created just above,
                        ' since a file written from a different settings type will not deserialize
                        ' here.
                        Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(CBasicFactsSettings))
                        Try
                            ActivitySettings = CType(xmlSerial.Deserialize(objTextReader), CBasicFactsSettings)
                            ' The reader is closed before applying, so the file is not held open
                            ' while settings are pushed into the activity; specific settings are
                            ' applied before the general ones.
                            objTextReader.Close()
                            ActivitySettings.ApplySpecificSettings(Me)
                            ActivitySettings.ApplySettings(Me)
                        Catch
                            ' Any failure while reading or applying closes the reader and deletes
                            ' the file, so the next construction starts from the default settings
                            ' object instead of failing again on the same file.
                            objTextReader.Close()
                            File.Delete(strCustomActivitieFilePath)
                        End Try
                    End If

                Case "Roman Numerals"
                    Controls = New CRomanNumeralsUI(Me)
                    ActivityOps = New CRomanNumeralsOperations(Me)
                    ActivitySettings = New CRomanNumeralsSettings()

                    Dim strCustomActivitieFilePath As String = MStart.Workspace.ApplicationDataFolder & "\" & ActivityName.ToLower & ".xml"
                    If (System.IO.File.Exists(strCustomActivitieFilePath)) Then
                        Dim objTextReader As System.IO.StreamReader
                        objTextReader = New System.IO.StreamReader(strCustomActivitieFilePath)
                        Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(CRomanNumeralsSettings))
                        Try
                            ActivitySettings = CType(xmlSerial.Deserialize(objTextReader), CRomanNumeralsSettings)
                            objTextReader.Close()
                            ActivitySettings.ApplySpecificSettings(Me)
                            ActivitySettings.ApplySettings(Me)
                        Catch
                            objTextReader.Close()
                            File.Delete(strCustomActivitieFilePath)
                        End Try
                    End If

                Case "Number Recognition"
                    Controls = New CNumberRecognitionUI(Me)
                    ActivityOps = New CNumberRecognitionOperations(Me)
                    ActivitySettings = New CNumberRecognitionSettings()

                    Dim strCustomActivitieFilePath As String = MStart.Workspace.ApplicationDataFolder & "\" & ActivityName.ToLower & ".xml"
                    If (System.IO.File.Exists(strCustomActivitieFilePath)) Then
                        Dim objTextReader As System.IO.StreamReader
                        objTextReader = New System.IO.StreamReader(strCustomActivitieFilePath)
                        Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(CNumberRecognitionSettings))
                        Try
                            ActivitySettings = CType(xmlSerial.Deserialize(objTextReader), CNumberRecognitionSettings)
                            objTextReader.Close()
                            ActivitySettings.ApplySpecificSettings(Me)
                            ActivitySettings.ApplySettings(Me)
                        Catch
                            objTextReader.Close()
                            File.Delete(strCustomActivitieFilePath)
                        End Try
                    End If

                Case "Traditional Bingo"
                    Controls = New CTraditionalBingoUI(Me)
                    ActivityOps = New CTraditionalBingoOperations(Me)
                    ActivitySettings = New CTraditionalBingoSettings()

                    Dim strCustomActivitieFilePath As String = MStart.Workspace.ApplicationDataFolder & "\" & ActivityName.ToLower & ".xml"
                    If (File.Exists(strCustomActivitieFilePath)) Then
                        Dim objTextReader As StreamReader
                        objTextReader = New System.IO.StreamReader(strCustomActivitieFilePath)
                        Dim xmlSerial As New XmlSerializer(GetType(CTraditionalBingoSettings))
                        Try
                            ActivitySettings = CType(xmlSerial.Deserialize(objTextReader), CTraditionalBingoSettings)
                            objTextReader.Close()
                            ActivitySettings.ApplySpecificSettings(Me)
                            ActivitySettings.ApplySettings(Me)
                        Catch
                            objTextReader.Close()
                            File.Delete(strCustomActivitieFilePath)
                        End Try
                    End If

                ' All five vocabulary names share one UI and settings class; the name is passed to
                ' CVocabularyOperations so it can tell them apart, while each name still gets its
                ' own settings file because the path uses ActivityName.
                Case "Antonyms", "Synonyms", "French - English", "Countries and Capitals", "Literary Terms"
                    Controls = New CVocabularyUI(Me)
                    ActivityOps = New CVocabularyOperations(Me, ActivityName)
                    ActivitySettings = New CVocabularySettings()

                    Dim strCustomActivitieFilePath As String = MStart.Workspace.ApplicationDataFolder & "\" & ActivityName.ToLower & ".xml"
                    If (File.Exists(strCustomActivitieFilePath)) Then
                        Dim objTextReader As StreamReader
                        objTextReader = New System.IO.StreamReader(strCustomActivitieFilePath)
                        Dim xmlSerial As New XmlSerializer(GetType(CVocabularySettings))
                        Try
                            ActivitySettings = CType(xmlSerial.Deserialize(objTextReader), CVocabularySettings)
                            objTextReader.Close()
                            ActivitySettings.ApplySpecificSettings(Me)
                            ActivitySettings.ApplySettings(Me)
                        Catch
                            objTextReader.Close()
                            File.Delete(strCustomActivitieFilePath)
                        End Try
                    End If

                Case "Custom"
                    Controls = New CCustomUI(Me)
                    ActivityOps = New CCustomOperations(Me)
                    ActivitySettings = New CCustomSettings()

                    Dim strCustomActivitieFilePath As String = MStart.Workspace.ApplicationDataFolder & "\" & ActivityName.ToLower & ".xml"
                    If (File.Exists(strCustomActivitieFilePath)) Then
                        Dim objTextReader As StreamReader
                        objTextReader = New System.IO.StreamReader(strCustomActivitieFilePath)
                        Dim xmlSerial As New XmlSerializer(GetType(CCustomSettings))
                        Try
                            ActivitySettings = CType(xmlSerial.Deserialize(objTextReader), CCustomSettings)
                            objTextReader.Close()
                            ActivitySettings.ApplySpecificSettings(Me)
                            ActivitySettings.ApplySettings(Me)
                        Catch
                            objTextReader.Close()
                            File.Delete(strCustomActivitieFilePath)
                        End Try
                    End If

                ' Edit has no settings object and no settings file; Close also skips saving for
                ' this name.
                Case "Edit"
                    Controls = New CEditModeUI(Me)
                    ActivityOps = New CEditModeOperations(Me)

            End Select

            ' Runs after any saved settings are applied, so header values already in the
            ' DataColumnHeader properties at this point are copied onto the new columns.
            CreateDataColumns()

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Order matters: data must exist before pages are built, pages must exist before captions are
    ''' loaded, and RefreshPage resizes the picture before drawing.
    ''' </summary>
    Public Sub Generate()
        Try
            ' An empty page count becomes "0" here, so the blank-to-"1" check in BuildPages does
            ' not fire for this path.
            If Controls.txtNumberOfPages.Text = "" Then
                Controls.txtNumberOfPages.Text = "0"
            End If
            ' The call sheet count is forced to at least 1 when blank or "0"; any other value,
            ' including a negative one, passes through unchanged.
            If Controls.txtNumberOfCallSheets.Text = "" Or Controls.txtNumberOfCallSheets.Text = "0" Then
                Controls.txtNumberOfCallSheets.Text = "1"
            End If

            GetData()
            BuildPages()
            LoadPageData()
            ShowDocument()
            RefreshPage()

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub

#Region " GetData "
    ''' <summary>
    ''' For generated activities, clears the shared Operations entries, asks the operations object
    ''' for TotalDataColumnItems entries and spreads them over the five data columns; Custom and
    ''' Edit keep whatever their columns already hold.
    ''' </summary>
    Public Sub GetData()
        Try
            ' The combo text is converted implicitly to Integer; for example "10" gives
            ' DataColumnItems 10 and TotalDataColumnItems 50.
            DataColumnItems = Controls.cboDataColumnItems.Text
            TotalDataColumnItems = DataColumnItems * 5
            Select Case ActivityName
                Case "Custom", "Edit"
                    'Bypass
                Case Else
                    ResetOperations()
                    ActivityOps.GenerateData(TotalDataColumnItems)
                    LoadDataColumnValues(DataColumnItems)
            End Select

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
    ''' <summary>
    ''' Blanks Answer, Question and Operation in entries 0 to 99 of Operations, so entries the next
    ''' GenerateData call does not fill cannot carry values from an earlier run into
    ''' LoadDataColumnValues.
    ''' </summary>
    Private Sub ResetOperations()
        Dim intOpsIndex As Integer = 0
        For intOpsIndex = 0 To 99
            Operations(intOpsIndex).Answer = ""
            Operations(intOpsIndex).Question = ""
            Operations(intOpsIndex).Operation = ""
        Next
    End Sub
#End Region

#Region " Delete Activity Tab "
    ''' <summary>
    ''' Removes the activity's tab page and control panel from the workspace, then stores the
    ''' current settings so the constructor can restore them next time.
    ''' </summary>
    Public Sub Close()
        Try
            MStart.Workspace.tabWorkspace.TabPages.Remove(CType(Controls.tbPage, Crownwood.DotNetMagic.Controls.TabPage))
            MStart.Workspace.pnlControlBase.Controls.Remove(CType(Controls.pnlControls, Control))

            If ActivityName <> "Edit" Then
                Dim strCustomActivitieFilePath As String = MStart.Workspace.ApplicationDataFolder & "\" & ActivityName.ToLower & ".xml"
                SaveActivitySettings(strCustomActivitieFilePath)
            End If
        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
#End Region

#Region " Build Activity "
    ''' <summary>
    ''' Writes a full snapshot of the activity, built by CActivityData.SaveSettings, to the given
    ''' path as XML; unlike settings, this uses a caller-chosen file.
    ''' </summary>
    Public Sub SaveActivityData(ByVal strFilePath As String)
        Try
            Dim objWrite As System.IO.StreamWriter = Nothing
            Dim objActivityData As New CActivityData()
            objActivityData.SaveSettings(Me)
            Try

                objWrite = New System.IO.StreamWriter(strFilePath)
                Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(objActivityData.GetType)

                xmlSerial.Serialize(objWrite, objActivityData)

            Catch Exc As IO.IOException
                MessageBox.Show(Exc.Message, MStart.Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                If objWrite IsNot Nothing Then
                    objWrite.Close()
                End If
            End Try

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
    ''' <summary>
    ''' Reads a CActivityData snapshot from the given path and applies it to this activity; if
    ''' reading fails, a warning is shown and nothing is applied.
    ''' </summary>
    Public Sub ApplyActivityData(ByVal strFilePath As String)
        Try
            Dim objActivityData As New CActivityData()
            Dim objReader As System.IO.StreamReader = Nothing
            Try
                objReader = New System.IO.StreamReader(strFilePath)

                Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(CActivityData))

                objActivityData = CType(xmlSerial.Deserialize(objReader), CActivityData)

                objReader.Close()

            Catch Exc As System.Exception
                MessageBox.Show(Exc.Message, MStart.Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Exit Sub still runs the Finally block, so the reader is closed even on this
                ' path.
                Exit Sub
            Finally
                If objReader IsNot Nothing Then
                    objReader.Close()
                End If
            End Try

            ' Applied only after the reader has been closed, so the file is released before the
            ' activity's state changes.
            objActivityData.ApplySettings(Me)
        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' The settings object first pulls current values from the activity, specific then general,
    ''' mirroring the apply order in the constructor, and is then serialized to strFilePath.
    ''' </summary>
    Public Sub SaveActivitySettings(ByVal strFilePath As String)
        Try
            Dim objWrite As System.IO.StreamWriter = Nothing
            ActivitySettings.SaveSpecificSettings(Me)
            ActivitySettings.SaveSettings(Me)

            Try

                objWrite = New System.IO.StreamWriter(strFilePath)
                ' Serializing with the runtime type of ActivitySettings writes the element layout
                ' that the constructor's type-specific serializer expects when it reads the file
                ' back.
                Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(ActivitySettings.GetType)

                xmlSerial.Serialize(objWrite, ActivitySettings)

            Catch Exc As IO.IOException
                MessageBox.Show(Exc.Message, MStart.Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Finally
                If objWrite IsNot Nothing Then
                    objWrite.Close()
                End If
            End Try

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub


#Region " Build Document "
    ''' <summary>
    ''' Reads the layout choices from the UI and asks the document to create all pages and call
    ''' sheets in one call.
    ''' </summary>
    Public Sub BuildPages()
        Dim intIndexCardLayout As Integer = 0
        Dim intNumberOfColumns As Integer = 0
        Dim intNumberOfCallSheets As Integer = 0
        Dim strHeaderText As String = ""
        Dim strCardLayout As String = ""

        Try
            strCardLayout = CStr(Controls.cboCardLayout.Text)
            ' The card layout text is read by character position: the first character is the
            ' column count and the last is the layout index, so text starting with "4" and ending
            ' with "2" gives 4 columns and layout 2; only single digits are read, and a non-digit
            ' raises an exception caught below, leaving no pages built.
            intNumberOfColumns = CInt(strCardLayout.Substring(0, 1))
            intIndexCardLayout = CInt(strCardLayout.Substring(strCardLayout.Length - 1))

            ' Only a blank or whitespace page count is replaced with "1"; the "0" set by Generate
            ' is passed on as zero pages.
            If Trim(Controls.txtNumberOfPages.Text) = "" Then
                Controls.txtNumberOfPages.Text = "1"
            End If
            Dim intNumberOfPages As Integer = CInt(Controls.txtNumberOfPages.Text)

            If Trim(Controls.txtNumberOfCallSheets.Text) = "" Then
                Controls.txtNumberOfCallSheets.Text = "1"
            End If
            intNumberOfCallSheets = CInt(Controls.txtNumberOfCallSheets.Text)

            DataColumnItems = CInt(Controls.cboDataColumnItems.Text)
            ' The header comes from the workspace text box, not from the Document's current
            ' HeaderText, so UpdateHeader's rebuild path uses whatever that box holds.
            strHeaderText = MStart.Workspace.txtHeader.Text
            Document.CreateDocumentPages(intNumberOfPages, intNumberOfCallSheets, intNumberOfColumns, intIndexCardLayout, DataColumnItems, strHeaderText)

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the item counts from the UI, chooses the random subset for each column, then sets
    ''' card captions from the per-column count and call captions from the total, for example 10 and
    ''' 50.
    ''' </summary>
    Public Sub LoadPageData()
        Try
            DataColumnItems = CInt(Controls.cboDataColumnItems.Text)
            TotalDataColumnItems = DataColumnItems * 5

            LoadSubDataSet(DataColumnItems)
            Document.CardCaptions(DataColumnItems)
            Document.CallCaptions(DataColumnItems, TotalDataColumnItems)

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
    Public Sub ShowDocument()
        Try
            ' While a saved activity is being loaded, the picture is neither shown nor refreshed.
            If MStart.Workspace.LoadingSavedActivity = False Then
                Controls.picPage.Visible = True
                Controls.picPage.Refresh()
            End If

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' PageSizing must run first because it resizes the picture and replaces MyGraphics with one
    ''' bound to the new image before the document draws.
    ''' </summary>
    Public Sub RefreshPage()
        PageSizing()
        Document.DrawPage()
    End Sub
#Region " Change Page Size "
    Private Sub PageSizing()
        Try

            ' A zoom below 0.3 is reset to 0.5 rather than clamped to 0.3.
            If Document.Zoom < 0.3 Then
                Document.Zoom = 0.5
            End If

            ' Without a printer the page is 850 by 1100 pixels times zoom, for example 425 by 550
            ' at zoom 0.5; with a printer the document's page size is used, falling back to those
            ' same sizes when either side is under 200.
            If MUtilities.PrinterInstalled() = False Then
                Controls.picPage.Width = (8.5F * 100) * Document.Zoom
                Controls.picPage.Height = (11 * 100) * Document.Zoom
            Else
                If Document.PageWidth < 200 Then
                    Document.PageWidth = (8.5 * 100)
                End If
                If Document.PageHeight < 200 Then
                    Document.PageHeight = (11 * 100)
                End If

                Controls.picPage.Width = Document.PageWidth * Document.Zoom
                Controls.picPage.Height = Document.PageHeight * Document.Zoom
            End If

            ' The old Graphics is disposed before a new one is created from the fresh image
            ' returned by Controls.GetImage, so one Graphics object is held at a time.
            If MyGraphics IsNot Nothing Then
                MyGraphics.Dispose()
            End If
            Controls.GetImage()
            MyGraphics = Graphics.FromImage(Controls.picPage.Image)

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Redraws captions and the page from the current counts without regenerating data or
    ''' rebuilding pages.
    ''' </summary>
    Public Sub ChangeCaptions()
        Try
            Document.CardCaptions(DataColumnItems)
            Document.CallCaptions(DataColumnItems, TotalDataColumnItems)
            Document.DrawPage()

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub

#Region " Data Columns "
    ''' <summary>
    ''' For Traditional Bingo each column gets 15 generated numbers, used as both question and
    ''' answer; other activities copy the 100 Operations entries across the five columns.
    ''' </summary>
    Public Sub LoadDataColumnValues(ByVal intDataColumnItems As Integer)
        Dim intDataIndex As Integer = 0
        Dim intStartNum As Integer
        Dim intEndNum As Integer
        Dim intNum As Integer
        Dim intDataItems As Integer = 0

        intStartNum = 1
        intEndNum = 16
        Try
            If ActivityName = "Traditional Bingo" Then
                Dim numGen As New CNumberGenerator
                For Each objDataColumn As CDataColumn In DataColumns

                    ' The start and end bounds move by 15 for each column, so column 0 is asked
                    ' for (1, 16), column 1 for (16, 31) and column 4 for (61, 76).
                    numGen.GetNumbers(15, intStartNum, intEndNum)

                    For intDataIndex = 0 To 14
                        intNum = numGen.Numbers(intDataIndex).Number1

                        objDataColumn.DataItems(intDataIndex).Question = intNum.ToString()
                        objDataColumn.DataItems(intDataIndex).Answer = intNum.ToString()
                    Next
                    intStartNum += 15
                    intEndNum += 15
                Next
            Else
                Dim intDataColumnIndex As Integer = 0
                Dim intDataItemIndex As Integer = 0
                ' Entries are dealt in turn across the columns: entry i goes to column i Mod 5,
                ' item i \ 5, so entry 7 lands in column 2 item 1 and entry 99 in column 4 item
                ' 19, giving 20 items per column.
                For intDataIndex = 0 To 99
                    DataColumns(intDataColumnIndex).DataItems(intDataItemIndex).Question = Operations(intDataIndex).Question
                    DataColumns(intDataColumnIndex).DataItems(intDataItemIndex).Answer = Operations(intDataIndex).Answer

                    intDataColumnIndex += 1
                    If intDataColumnIndex = 5 Then
                        intDataColumnIndex = 0
                        intDataItemIndex += 1
                    End If
                Next
            End If

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
    ''' <summary>
    ''' For each data column, walks its items in the order held in arrRndMem, skips items whose
    ''' question and answer are both blank, and copies the rest into the sub-column at the same
    ''' position until intDataColumnItems have been copied.
    ''' </summary>
    Public Sub LoadSubDataSet(ByVal intDataColumnItems As Integer)
        Dim intDataSetIndex As Integer = 0
        Dim intDataItemIndex As Integer = 0
        Dim intSubDataIndex As Integer = 0
        Dim arrRndMem() As Integer

        Try
            Dim RndGen As New CRandomGenerator()

            For Each objDataColumn As CDataColumn In DataColumns
                ' The array is re-created for each column so each column gets its own order from
                ' RandomNumbers.
                ReDim arrRndMem(20)
                RndGen.RandomNumbers(arrRndMem)

                intSubDataIndex = 0
                ' Only the first 20 entries of the order are examined; for example, with 10 wanted
                ' and the first three entries blank, copying starts at the fourth entry and stops
                ' after the tenth copy. If fewer non-blank items exist, fewer are copied, and this
                ' method does not clear the slots it did not reach.
                For intDataItemIndex = 0 To 19
                    If (objDataColumn.DataItems(arrRndMem(intDataItemIndex)).Question.Trim = "" And objDataColumn.DataItems(arrRndMem(intDataItemIndex)).Answer.Trim = "") Then
                    Else
                        SubDataColumns(intDataSetIndex).DataItems(intSubDataIndex).Question = objDataColumn.DataItems(arrRndMem(intDataItemIndex)).Question
                        SubDataColumns(intDataSetIndex).DataItems(intSubDataIndex).Answer = objDataColumn.DataItems(arrRndMem(intDataItemIndex)).Answer
                        intSubDataIndex += 1
                    End If
                    If intSubDataIndex = intDataColumnItems Then
                        Exit For
                    End If
                Next
                intDataSetIndex += 1
            Next

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
    ''' <summary>
    ''' Needs the five columns created by CreateDataColumns, since it indexes DataColumns 0 to 4
    ''' directly.
    ''' </summary>
    Public Sub LoadDataColumnHeaders()
        Try
            DataColumns(0).ColumnHeader = DataColumnHeader0
            DataColumns(1).ColumnHeader = DataColumnHeader1
            DataColumns(2).ColumnHeader = DataColumnHeader2
            DataColumns(3).ColumnHeader = DataColumnHeader3
            DataColumns(4).ColumnHeader = DataColumnHeader4
        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub

    ''' <summary>
    ''' Adds five columns numbered 0 to 4 to DataColumns, sets their headers, then adds five
    ''' matching columns to SubDataColumns.
    ''' </summary>
    Public Sub CreateDataColumns()
        Try
            Dim intColumnNumber As Integer = 0
            For intColumnNumber = 0 To 4
                Dim objDataColumn As New CDataColumn(intColumnNumber)
                DataColumns.Add(objDataColumn)
            Next

            ' Called between the two loops because it only touches DataColumns, which must already
            ' hold all five columns.
            LoadDataColumnHeaders()

            For intColumnNumber = 0 To 4
                Dim objSpareDataColumn As New CDataColumn(intColumnNumber)
                SubDataColumns.Add(objSpareDataColumn)
            Next
        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
#End Region

#Region " Update Modified Page "
    ''' <summary>
    ''' When both the current and the new header are non-blank, only the header text of each page is
    ''' replaced and the page redrawn; otherwise the pages are rebuilt in full.
    ''' </summary>
    Public Sub UpdateHeader(ByVal strText As String)
        Try


            If Not Trim(Document.HeaderText) = "" And Not Trim(strText) = "" Then
                Document.HeaderText = strText
                For Each objPage As CDocumentPage In Document.Pages
                    objPage.Header.Text = strText
                Next
                Document.DrawPage()
            Else
                ' Rebuilding reruns BuildPages, LoadPageData and RefreshPage, but not GetData, so
                ' the existing data columns are reused and only a new random subset is chosen.
                Cursor.Current = Cursors.WaitCursor
                BuildPages()
                LoadPageData()
                RefreshPage()
                MStart.Workspace.MenuUpdate()
                Cursor.Current = Cursors.Default
            End If

        Catch Exc As Exception
            MExceptionHandler.HandleException(_strModuleName, Exc)
        End Try
    End Sub
#End Region

End Class
End Namespace
