' Builds a printable sheet of basic arithmetic facts, with settings and state per activity
' instance. The constructor loads saved settings from a per-activity XML file, pushes them into
' the UI and wires the UI's generate events. Generate reads operand ranges from the UI text boxes.
' It asks one shared NumberPairGenerator for addition, subtraction, multiplication and division
' pairs, interleaves them at random into the inherited Operations array, then builds, fills and
' shows the pages. SaveActivitySettings copies the UI state back into the settings object and
' writes it to the same XML path the constructor reads.
Imports ZallaLor

Namespace ZallaLor

Public Class BasicFactsActivity
    Inherits Activity
    Implements IDisposable

#Region "Class Variables"

    ''' <summary>
    ''' Shared by every instance and only ever incremented, so each new activity gets the next
    ''' number in its title, whatever the activity name.
    ''' </summary>
    Private Shared m_activityCount As Integer
    ''' <summary>
    ''' This instance is the one the constructor attaches event handlers to and the one Dispose
    ''' releases.
    ''' </summary>
    Private _activityUI As BasicFactsActivityUI = New BasicFactsActivityUI
    ''' <summary>
    ''' Holds defaults until GetMyActivitySettings replaces it with a deserialized copy.
    ''' </summary>
    Private _activitySettings As BasicFactsSettings = New BasicFactsSettings
    ''' <summary>
    ''' One generator serves all four operation passes in GenerateData, so properties set for an
    ''' earlier pass are still set during later ones.
    ''' </summary>
    Private _valueGenerator As NumberPairGenerator = New NumberPairGenerator

#End Region

#Region "Class Properties"


    ''' <summary>
    ''' Assigning a new UI here does not move the handlers added in the constructor; they stay
    ''' attached to the instance created by the field initializer.
    ''' </summary>
    Public Property ActivityUI() As BasicFactsActivityUI
        Get
            Return _activityUI
        End Get
        Set(ByVal value As BasicFactsActivityUI)
            _activityUI = value
        End Set
    End Property


    ''' <summary>
    ''' Replaced wholesale when a saved XML file deserializes successfully.
    ''' </summary>
    Public Property ActivitySettings() As BasicFactsSettings
        Get
            Return _activitySettings
        End Get
        Set(ByVal value As BasicFactsSettings)
            _activitySettings = value
        End Set
    End Property

    Public Property ValueGenerator() As NumberPairGenerator
        Get
            Return _valueGenerator
        End Get
        Set(ByVal value As NumberPairGenerator)
            _valueGenerator = value
        End Set
    End Property


#End Region

#Region "Class Constructors"

    ''' <summary>
    ''' Basic Facts Activity Object
    ''' </summary>
    ''' <remarks>
    ''' Version 1.0
    ''' </remarks>
    Public Sub New(ByVal activityName As String)
        ' The counter is raised before the title is built, so the first activity named "Facts" is
        ' titled "Facts 1" and the second is titled "Facts 2".
        m_activityCount += 1
        Me.ActivityName = activityName
        ActivityTitle = activityName & " " & (m_activityCount)
        Document = New ZallaLor.Document(Me)

        ' Settings are loaded and applied to the UI before the handlers are attached.
        GetMyActivitySettings()

        'add an event handler object
        AddHandler ActivityUI.OnGenerateActivity, AddressOf OnGenerateActivity
        ' The layout settings panel raises its own generate event, routed to OnGenerateLayout
        ' rather than OnGenerateActivity.
        AddHandler ActivityUI.ActivityLayoutSettings.OnGenerateActivity, AddressOf OnGenerateLayout
    End Sub

    Private Sub GetMyActivitySettings()
        Dim xmlFile As String
        ' The file name is the lower-cased activity name: "Basic Facts" gives
        ' "<ApplicationDataFolder>\basic facts.xml". SaveActivitySettings builds the identical
        ' path, so both must stay in step.
        xmlFile = String.Concat(Workspace.ApplicationDataFolder, "\", ActivityName.ToLowerInvariant, ".xml")
        ' With no file present, the default settings from the field initializer are kept.
        If IO.File.Exists(xmlFile) Then
            ' Create an instance of the StreamReader to read from a file.
            Dim reader As IO.StreamReader = New IO.StreamReader(xmlFile)
            Dim xmlDeserializer As New System.Xml.Serialization.XmlSerializer(GetType(BasicFactsSettings))

            Try

                ActivitySettings = CType(xmlDeserializer.Deserialize(reader), BasicFactsSettings)


                reader.Close()

            Catch ex As Exception
                ' The reader is closed before the delete, since the open stream would otherwise
                ' hold the file. Deleting it means the next construction falls back to defaults
                ' instead of failing again.
                reader.Close()
                IO.File.Delete(xmlFile)


            End Try
        End If

        ' Runs whether the settings came from disk or from defaults, so the UI always reflects
        ' ActivitySettings after construction.
        ActivitySettings.ApplySpecificSettings(ActivityUI)
        ActivitySettings.ApplySettings(Me, ActivityUI.ActivityLayoutSettings)

    End Sub

#End Region

#Region "Class Methods"

    Public Overrides Function AcquireActivityUI() As System.Windows.Forms.UserControl

        ' Docked to fill, so the UI takes the whole host area it is placed in.
        ActivityUI.Dock = DockStyle.Fill

        Return ActivityUI
    End Function

    Public Overrides Function AcquirePictureBoxPage() As System.Windows.Forms.PictureBox

        Return ActivityUI.PictureBoxPage

    End Function


    Public Overrides Function AcquireActivityLayoutSettings() As ActivityLayoutSettings

        Return ActivityUI.ActivityLayoutSettings

    End Function


    ''' <summary>
    ''' The order matters. Operations are reset before GenerateData writes them,
    ''' LoadDataColumnValues reads the filled Operations, and pages are built before data is loaded
    ''' into them and shown.
    ''' </summary>
    Public Overrides Sub Generate()

        Cursor.Current = Cursors.WaitCursor

        ' Set to defaults if the fields are blank
        If ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text.Trim = String.Empty Or _
            ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = "0" Then
            ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = My.Resources.stringNumber1
        End If

        If ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text.Trim = String.Empty Then
            ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text = My.Resources.stringNumber0
        End If

        ' The combo text is converted with CInt, so non-numeric text raises an exception here.
        Dim dataColumnItems As Integer = CInt(ActivityUI.ActivityLayoutSettings.ComboBoxDataColumnItems.Text)
        ' Five operations per data column item; for example, 4 items requests 20 operations.
        Dim numberOfOperations As Integer = dataColumnItems * 5

        ResetOperations()

        GenerateData(numberOfOperations)

        MyBase.LoadDataColumnValues()

        BuildPages(ActivityUI.ActivityLayoutSettings)

        LoadPageData(ActivityUI.ActivityLayoutSettings)

        ShowDocument(ActivityUI.PictureBoxPage)

        RefreshPageSize()

        ActivityIsDirty = True

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Turns the UI ranges into question, answer and operator strings in Operations(0..99). Each
    ''' checked operation gets an equal share of pairs, drawn in a random order.
    ''' </summary>
    Public Sub GenerateData(ByVal numberOfOperations As Integer)
        Dim i As Integer
        Dim addendCount As Integer
        Dim dividendCount As Integer
        Dim factorCount As Integer
        Dim differenceCount As Integer
        Dim quotientCount As Integer
        Dim operation As Integer

        Dim additionOperatorSign As String
        Dim subtractionOperatorSign As String
        Dim multiplicationOperatorSign As String
        Dim divisionOperatorSign As String

        additionOperatorSign = Workspace.AppSettings.Operators.Addition
        subtractionOperatorSign = Workspace.AppSettings.Operators.Subtraction
        multiplicationOperatorSign = Workspace.AppSettings.Operators.Multiplication
        divisionOperatorSign = Workspace.AppSettings.Operators.Division

        ' Set to defaults if the filter fields are blank
        With ActivityUI
            ' Blank range boxes are written back as 0, so the UI shows the value actually used.
            If Trim(.TextBoxAdd1Low.Text) = "" Then .TextBoxAdd1Low.Text = 0
            If Trim(.TextBoxAdd1High.Text) = "" Then .TextBoxAdd1High.Text = 0

            If Trim(.TextBoxAdd2Low.Text) = "" Then .TextBoxAdd2Low.Text = 0
            If Trim(.TextBoxAdd2High.Text) = "" Then .TextBoxAdd2High.Text = 0

            If Trim(.TextBoxSub1Low.Text) = "" Then .TextBoxSub1Low.Text = 0
            If Trim(.TextBoxSub1High.Text) = "" Then .TextBoxSub1High.Text = 0

            If Trim(.TextBoxSub2Low.Text) = "" Then .TextBoxSub2Low.Text = 0
            If Trim(.TextBoxSub2High.Text) = "" Then .TextBoxSub2High.Text = 0

            If Trim(.TextBoxMult1Low.Text) = "" Then .TextBoxMult1Low.Text = 0
            If Trim(.TextBoxMult1High.Text) = "" Then .TextBoxMult1High.Text = 0

            If Trim(.TextBoxMult2Low.Text) = "" Then .TextBoxMult2Low.Text = 0
            If Trim(.TextBoxMult2High.Text) = "" Then .TextBoxMult2High.Text = 0

            ' Division bounds become 1 when blank. The later checks also turn an exact "0" into 1,
            ' because the first division range supplies the divisor shown on the sheet.
            If Trim(.TextBoxDiv1Low.Text) = "" Then .TextBoxDiv1Low.Text = 1
            If Trim(.TextBoxDiv2Low.Text) = "" Then .TextBoxDiv2Low.Text = 1

            If Trim(.TextBoxDiv1High.Text) = "" Then .TextBoxDiv1High.Text = 1
            If Trim(.TextBoxDiv2High.Text) = "" Then .TextBoxDiv2High.Text = 1

            If Trim(.TextBoxDiv1Low.Text) = "0" Then .TextBoxDiv1Low.Text = 1
            If Trim(.TextBoxDiv2Low.Text) = "0" Then .TextBoxDiv2Low.Text = 1

            If Trim(.TextBoxDiv1High.Text) = "0" Then .TextBoxDiv1High.Text = 1
            If Trim(.TextBoxDiv2High.Text) = "0" Then .TextBoxDiv2High.Text = 1

            If Trim(.TextBoxLimitSums.Text) = "" Then .TextBoxLimitSums.Text = 0
            If Trim(.TextBoxLimitDifferences.Text) = "" Then .TextBoxLimitDifferences.Text = 0
        End With

        Dim addend1Low As Integer = CInt(ActivityUI.TextBoxAdd1Low.Text)
        Dim addend1High As Integer = CInt(ActivityUI.TextBoxAdd1High.Text)
        Dim addend2Low As Integer = CInt(ActivityUI.TextBoxAdd2Low.Text)
        Dim addend2High As Integer = CInt(ActivityUI.TextBoxAdd2High.Text)

        Dim minuend1Low As Integer = CInt(ActivityUI.TextBoxSub1Low.Text)
        Dim minuend1High As Integer = CInt(ActivityUI.TextBoxSub1High.Text)
        Dim subtrahend1Low As Integer = CInt(ActivityUI.TextBoxSub2Low.Text)
        Dim subtrahend1High As Integer = CInt(ActivityUI.TextBoxSub2High.Text)

        Dim factor1Low As Integer = CInt(ActivityUI.TextBoxMult1Low.Text)
        Dim factor1High As Integer = CInt(ActivityUI.TextBoxMult1High.Text)
        Dim factor2Low As Integer = CInt(ActivityUI.TextBoxMult2Low.Text)
        Dim factor2High As Integer = CInt(ActivityUI.TextBoxMult2High.Text)

        Dim dividend1Low As Integer = CInt(ActivityUI.TextBoxDiv1Low.Text)
        Dim dividend1High As Integer = CInt(ActivityUI.TextBoxDiv1High.Text)
        Dim divisor1Low As Integer = CInt(ActivityUI.TextBoxDiv2Low.Text)
        Dim divisor1High As Integer = CInt(ActivityUI.TextBoxDiv2High.Text)

        ' Converting CheckState to Boolean makes both Checked and Indeterminate true, and only
        ' Unchecked false.
        Dim limitSums As Boolean = ActivityUI.CheckBoxLimitSums.CheckState
        Dim sumLimit As Integer = CInt(ActivityUI.TextBoxLimitSums.Text)
        Dim limitDifferences As Boolean = ActivityUI.CheckBoxLimitDifferences.CheckState
        Dim differenceLimit As Integer = CInt(ActivityUI.TextBoxLimitDifferences.Text)

        Dim subtractionBasicFacts As Boolean = CBool(ActivityUI.CheckBoxSubBasicFacts.CheckState)

        ' Get the number of Columns that are checked
        '   that will counted in generating the operations
        Dim columns As Integer
        ' Counts the checked operations, 0 to 4, so the requested operations can be split among
        ' them.
        If ActivityUI.CheckBoxAddition.CheckState = CheckState.Checked Then columns = 1

        If ActivityUI.CheckBoxSubtraction.CheckState = CheckState.Checked Then columns = columns + 1
        If ActivityUI.CheckBoxMultiplication.CheckState = CheckState.Checked Then columns = columns + 1
        If ActivityUI.CheckBoxDivision.CheckState = CheckState.Checked Then columns = columns + 1

        Dim columnItems As Integer
        ' Integer division plus one keeps the total at or above the request. For example, 20
        ' operations over 3 columns gives 20 \ 3 + 1 = 7 each, 21 in all. With no column checked
        ' it stays 0.
        If Not columns = 0 Then columnItems = numberOfOperations \ columns + 1

        If ActivityUI.CheckBoxAddition.CheckState = CheckState.Checked Then addendCount = columnItems
        If ActivityUI.CheckBoxSubtraction.CheckState = CheckState.Checked Then differenceCount = columnItems
        If ActivityUI.CheckBoxMultiplication.CheckState = CheckState.Checked Then factorCount = columnItems
        If ActivityUI.CheckBoxDivision.CheckState = CheckState.Checked Then dividendCount = columnItems

        ' With nothing checked, the method returns before touching Operations, leaving them as
        ' ResetOperations left them.
        If (addendCount + differenceCount + factorCount + dividendCount) = 0 Then
            Exit Sub
        End If

        'Generate the set of addend pairs
        Dim addend1() As Integer
        Dim addend2() As Integer

        ' The upper bound is addendCount + 1, so the array has two spare slots beyond the pairs
        ' copied in. The same sizing is used for the other three pairs of arrays.
        ReDim addend1(addendCount + 1)
        ReDim addend2(addendCount + 1)

        With ValueGenerator
            ' The loop below reads Numbers(0) through Numbers(addendCount - 1), so the generator
            ' must return at least that many pairs.
            .ValuesRequested = addendCount
            .FirstValueLowRange = addend1Low
            .FirstValueHighRange = addend1High
            .SecondValueLowRange = addend2Low
            .SecondValueHighRange = addend2High
            .LimitSums = limitSums
            .SumLimit = sumLimit

            .Addition()

            For i = 0 To addendCount - 1
                addend1(i) = CInt(.Numbers(i).Number1)
                addend2(i) = CInt(.Numbers(i).Number2)
            Next

        End With


        'Generate the set of minuend - subtrahend pairs
        Dim difference1() As Integer
        Dim subtrahend() As Integer

        ReDim difference1(differenceCount + 1)
        ReDim subtrahend(differenceCount + 1)

        With ValueGenerator
            .ValuesRequested = differenceCount
            .FirstValueLowRange = minuend1Low
            .FirstValueHighRange = minuend1High
            .SecondValueLowRange = subtrahend1Low
            .SecondValueHighRange = subtrahend1High
            .LimitDifferences = limitDifferences
            .DifferenceLimit = differenceLimit
            ' These subtraction-only flags, like LimitSums from the addition pass, are not reset
            ' before the multiplication and division passes that use the same generator.
            .LimitSecondNumber = True
            .SubtractionBasicFacts = subtractionBasicFacts


            .Subtraction()

            For i = 0 To differenceCount - 1
                difference1(i) = CInt(.Numbers(i).Number1)
                subtrahend(i) = CInt(.Numbers(i).Number2)
            Next

        End With

        'Generate the set of factor1 - factor2 pairs
        Dim factor1() As Integer
        Dim factor2() As Integer

        ReDim factor1(factorCount + 1)
        ReDim factor2(factorCount + 1)

        With ValueGenerator
            .ValuesRequested = factorCount
            .FirstValueLowRange = factor1Low
            .FirstValueHighRange = factor1High
            .SecondValueLowRange = factor2Low
            .SecondValueHighRange = factor2High


            ' Multiplication and division both use the same MultiplicationDivision pairs. Division
            ' turns a pair into a fact by using the product as the dividend.
            .MultiplicationDivision()

            For i = 0 To factorCount - 1
                factor1(i) = CInt(.Numbers(i).Number1)
                factor2(i) = CInt(.Numbers(i).Number2)
            Next

        End With

        'Generate the set of dividend1 - divisor1  pairs
        Dim dividend1() As Integer
        Dim divisor1() As Integer

        ReDim dividend1(dividendCount + 1)
        ReDim divisor1(dividendCount + 1)

        With ValueGenerator
            .ValuesRequested = dividendCount
            .FirstValueLowRange = dividend1Low
            .FirstValueHighRange = dividend1High
            .SecondValueLowRange = divisor1Low
            .SecondValueHighRange = divisor1High


            .MultiplicationDivision()

            For i = 0 To dividendCount - 1
                dividend1(i) = CInt(.Numbers(i).Number1)
                divisor1(i) = CInt(.Numbers(i).Number2)

            Next

        End With

        ' Now, we interleave the columns generated into format the number pairs into a random set

        Dim addendCounted, differenceCounted, factorCounted, dividendCounted As Integer
        Dim addendPhaseDone As Boolean
        Dim maxOperations As Integer

        ' The total of all shares, for example 4 × 7 = 28, is capped at 100 below.
        maxOperations = addendCount + differenceCount + factorCount + dividendCount

        addendCounted = addendCount
        differenceCounted = differenceCount
        factorCounted = factorCount
        dividendCounted = dividendCount

        ' Only generate 100 operations... Not more than that
        If maxOperations > 100 Then maxOperations = 100

        ' For each slot, a random operation is drawn until one with pairs remaining is found. The
        ' loop always ends, because maxOperations never exceeds the total pairs, so some count is
        ' still above zero.
        For i = 0 To maxOperations - 1
            addendPhaseDone = False

            While Not addendPhaseDone

                ' Generate a random number from 0 to 3
                operation = CInt(Int((4 * Rnd())))

                ' Only process an operation if it is available

                'if the number 0, 1, 2, or 3 is generated, and the
                'corresponding number of that type of operation is not zero 
                If operation = 0 And Not addendCounted = 0 Then
                    'set the operation type in the operation record
                    Operations(i).Operation = "addition"

                    ' We have finished processing this operation
                    addendCounted -= 1
                    addendPhaseDone = True

                ElseIf operation = 1 And Not differenceCounted = 0 Then
                    Operations(i).Operation = "subtraction"
                    differenceCounted -= 1
                    addendPhaseDone = True

                ElseIf operation = 2 And Not factorCounted = 0 Then
                    Operations(i).Operation = "multiplication"
                    factorCounted -= 1
                    addendPhaseDone = True

                ElseIf operation = 3 And Not dividendCounted = 0 Then
                    Operations(i).Operation = "division"
                    dividendCounted -= 1
                    addendPhaseDone = True

                End If

            End While

        Next

        ' Now that we have set up our "framework" of the operations array, 
        '   we need to fill in the values. Note that the arrays are zero-based.
        addendCounted = 0
        differenceCounted = 0
        factorCounted = 0
        dividendCounted = 0

        ' Always walks 100 slots, so Operations must have at least 100 entries. Slots not assigned
        ' above keep their existing Operation value and are filled only if it matches one of these
        ' four names.
        For i = 0 To 99
            Select Case Operations(i).Operation
                Case "addition"

                    ' "N0" gives grouped digits with no decimals in the current UI culture; for
                    ' example, 1234 becomes "1,234" in en-US.
                    Operations(i).FirstValue = CStr((addend1(addendCounted)).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Operations(i).SecondValue = CStr((addend2(addendCounted)).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Operations(i).Answer = CStr((addend1(addendCounted) + addend2(addendCounted)).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Operations(i).MyOperator = additionOperatorSign
                    Operations(i).Question = Operations(i).FirstValue & " " & additionOperatorSign & " " & Operations(i).SecondValue

                    addendCounted += 1

                Case "subtraction"

                    Operations(i).FirstValue = CStr((difference1(differenceCounted)).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Operations(i).SecondValue = CStr((subtrahend(differenceCounted)).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Operations(i).Answer = CStr((difference1(differenceCounted) - subtrahend(differenceCounted)).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Operations(i).MyOperator = subtractionOperatorSign
                    Operations(i).Question = Operations(i).FirstValue & " " & subtractionOperatorSign & " " & Operations(i).SecondValue

                    differenceCounted += 1

                Case "multiplication"

                    Operations(i).FirstValue = CStr((factor1(factorCounted)).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Operations(i).SecondValue = CStr((factor2(factorCounted)).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Dim result As Integer = factor1(factorCounted) * factor2(factorCounted)
                    Operations(i).Answer = CStr((result).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Operations(i).MyOperator = multiplicationOperatorSign
                    Operations(i).Question = Operations(i).FirstValue & " " & multiplicationOperatorSign & " " & Operations(i).SecondValue

                    factorCounted += 1

                Case "division"

                    ' Division is built backward from a multiplication pair. For dividend1 = 3 and
                    ' divisor1 = 4, the question is "12 ÷ 3" and the answer is "4", so every
                    ' division comes out whole.
                    Operations(i).FirstValue = CStr((dividend1(dividendCounted) * divisor1(dividendCounted)).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Operations(i).SecondValue = CStr((dividend1(dividendCounted)).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Operations(i).Answer = CStr((divisor1(dividendCounted)).ToString("N0", System.Globalization.CultureInfo.CurrentUICulture))
                    Operations(i).MyOperator = divisionOperatorSign
                    Operations(i).Question = Operations(i).FirstValue & " " & divisionOperatorSign & " " & Operations(i).SecondValue

                    dividendCounted += 1

            End Select

        Next i

    End Sub

    ''' <summary>
    ''' The UI state must be copied into ActivitySettings before serializing, or the file would hold
    ''' stale values.
    ''' </summary>
    Public Overrides Sub SaveActivitySettings()

        ActivitySettings.SaveSpecificSettings(ActivityUI)

        ActivitySettings.SaveSettings(Me, ActivityUI.ActivityLayoutSettings)

        Dim xmlFile As String
        xmlFile = String.Concat(Workspace.ApplicationDataFolder, "\", ActivityName.ToLowerInvariant, ".xml")
        Dim writer As IO.StreamWriter = Nothing
        Try
            ' Create an instance of the StreamWriter to write to a file.
            writer = New IO.StreamWriter(xmlFile)
            ' Using the runtime type serializes whatever settings object is currently assigned.
            Dim xmlSerializer As New System.Xml.Serialization.XmlSerializer(ActivitySettings.GetType)
            xmlSerializer.Serialize(writer, ActivitySettings)

        Catch ex As Exception

        Finally
            If writer IsNot Nothing Then writer.Close()
        End Try
    End Sub

#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Lets Dispose run its cleanup at most once.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            ' The UI is released only on an explicit Dispose call, not on the finalizer path. The
            ' flag is set either way.
            If disposing Then
                _activityUI.Dispose()

            End If

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Dispose(True) has already released the UI, so the garbage collector is told to skip
        ' finalization for this object.
        GC.SuppressFinalize(Me)
    End Sub

#End Region


#End Region

End Class

End Namespace
