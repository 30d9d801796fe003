' Builds a number-recognition worksheet activity in which each item pairs a random whole number,
' formatted with digit grouping, as the answer with the same number spelled out in English words
' as the question. The constructor creates the UI, the default settings and the number generator,
' loads any saved settings from an XML file in the application data folder, pushes them into the
' UI, and then subscribes to the UI's generate events. Generate reads the range and row count from
' the UI, fills Operations through GenerateData and NumToString, and then passes control to the
' base class to build and show the pages. SaveActivitySettings writes the settings back to the
' same XML file the constructor reads.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Xml.Serialization

Namespace ZallaLor
Public Class NumberRecognitionActivity
    Inherits Activity
    Implements IDisposable

    ''' <summary>
    ''' Shared by all instances, so each new activity is numbered in creation order; for example,
    ''' the third one created with the name X gets the title "X 3".
    ''' </summary>
    Private Shared m_activityCount As Integer

    Private _activityUI As NumberRecognitionActivityUI
    Private _activitySettings As NumberRecognitionSettings
    Private _numberGenerator As NumberGenerator

    Property ActivityUI() As NumberRecognitionActivityUI
        Get
            Return _activityUI
        End Get
        Set(ByVal value As NumberRecognitionActivityUI)
            _activityUI = value
        End Set
    End Property

    Property ActivitySettings() As NumberRecognitionSettings
        Get
            Return _activitySettings
        End Get
        Set(ByVal value As NumberRecognitionSettings)
            _activitySettings = value
        End Set
    End Property

    Property NumberGenerator() As NumberGenerator
        Get
            Return _numberGenerator
        End Get
        Set(ByVal value As NumberGenerator)
            _numberGenerator = value
        End Set
    End Property

    Public Sub New(ByVal activityName As String)

        MyBase.New()

        _activityUI = New NumberRecognitionActivityUI
        _activitySettings = New NumberRecognitionSettings
        _numberGenerator = New NumberGenerator

        ' The count rises before the title is built, so numbering starts at 1.
        m_activityCount += 1
        Me.ActivityName = activityName
        Me.ActivityTitle = activityName & " " & CStr(m_activityCount)
        MyBase.Document = New Document(Me)

        ' This runs after ActivityName is set, because the settings file name is built from it,
        ' and after the UI exists, because the loaded settings are written into its controls.
        GetActivitySettings()

        ' The handlers are attached only after the settings have been applied, so no
        ' OnGenerateActivity raised while the controls are being filled reaches these handlers.
        AddHandler ActivityUI.OnGenerateActivity, AddressOf Me.OnGenerateActivity
        AddHandler ActivityUI.ActivityLayoutSettings.OnGenerateActivity, AddressOf Me.OnGenerateLayout

    End Sub

    ''' <summary>
    ''' If no settings file exists, the defaults created in the constructor are applied unchanged.
    ''' </summary>
    Private Sub GetActivitySettings()
        ' this method will attempt to de-serialize a settings object from file
        ' if successful any UI controls on any of the tabs will be set


        Dim fileName As String = Workspace.ApplicationDataFolder & "\" & Me.ActivityName.ToLowerInvariant & ".xml"

        If File.Exists(fileName) Then

            Dim myFileReader As StreamReader = New StreamReader(fileName)
            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(NumberRecognitionSettings))

            Try
                Me.ActivitySettings = CType(mySerializer.Deserialize(myFileReader), NumberRecognitionSettings)
                myFileReader.Close()

            Catch e As Exception
                myFileReader.Close()
                ' If the file cannot be deserialized, it is deleted and the constructor's default
                ' settings stay in place; the next SaveActivitySettings writes a new file at this
                ' path.
                File.Delete(fileName)
            End Try

        End If

        Me.ActivitySettings.ApplySpecificSettings(Me.ActivityUI)
        Me.ActivitySettings.ApplySettings(Me, Me.ActivityUI.ActivityLayoutSettings)

    End Sub

    Public Overrides Function AcquireActivityUI() As System.Windows.Forms.UserControl

        ' Docking is set on every call, so the control fills whatever container the caller puts it
        ' in.
        Me.ActivityUI.Dock = DockStyle.Fill
        Return Me.ActivityUI

    End Function

    Public Overrides Function AcquirePictureBoxPage() As System.Windows.Forms.PictureBox

        Return ActivityUI.PictureBoxPage

    End Function

    Public Overrides Function AcquireActivityLayoutSettings() As ZallaLor.ActivityLayoutSettings

        Return ActivityUI.ActivityLayoutSettings

    End Function

    Public Overrides Sub Generate()

        Cursor.Current = Cursors.WaitCursor

        ' A blank or "0" card sheet count is replaced with stringNumber1, while a blank call sheet
        ' count becomes stringNumber0; a call sheet count of "0" is left as it is.
        If ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text.Trim = String.Empty = True Or ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = "0" Then
            ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = My.Resources.stringNumber1
        End If

        If ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text.Trim = String.Empty = True Then
            ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text = My.Resources.stringNumber0
        End If

        ' CInt throws if the combo box text is not numeric. Each row yields five operations, so 4
        ' rows give 20.
        Dim numberOfRows As Integer = CInt(ActivityUI.ActivityLayoutSettings.ComboBoxDataColumnItems.Text)
        Dim numberOfOperations As Integer = numberOfRows * 5

        ' GenerateData writes Operations(0) through Operations(numberOfOperations - 1), so at
        ' least that many entries must exist after ResetOperations. The base-class page steps run
        ' only after the data is filled.
        ResetOperations()

        GenerateData(numberOfOperations)

        MyBase.LoadDataColumnValues()

        BuildPages(ActivityUI.ActivityLayoutSettings)

        LoadPageData(ActivityUI.ActivityLayoutSettings)

        ShowDocument(ActivityUI.PictureBoxPage)

        RefreshPageSize()

        Cursor.Current = Cursors.Default

    End Sub

    Public Sub GenerateData(ByVal numberOfOperations As Integer)

        Dim TempInt As Integer
        Dim Low As Integer
        Dim High As Integer

        With ActivityUI
            ' Blank bounds are written back as "0", so the text boxes show the range that was
            ' actually used. Non-numeric text makes CInt throw.
            If Trim(.TextBoxLow.Text) = "" Then .TextBoxLow.Text = CStr(0)
            If Trim(.TextBoxHigh.Text) = "" Then .TextBoxHigh.Text = CStr(0)
            Low = CInt(.TextBoxLow.Text)
            High = CInt(.TextBoxHigh.Text)
        End With

        ' The upper argument is one more than the High typed in, so Low 1 and High 100 give
        ' GetMyNumbers(n, 1, 101).
        NumberGenerator.GetMyNumbers(numberOfOperations, Low, High + 1)

        For TempInt = 0 To numberOfOperations - 1

            With Operations(TempInt)
                ' "N0" gives a grouped whole number in the current UI culture; for example, 12345
                ' becomes "12,345" under en-US.
                .Answer = NumberGenerator.Numbers(TempInt).Number1.ToString("N0", CultureInfo.CurrentUICulture)

                Dim Text As String
                Dim Words As String
                Dim chopTheEnd As Integer
                ' First take the number and put it in a string.
                Text = CStr(NumberGenerator.Numbers(TempInt).Number1)

                ' Every result of NumToString starts with a space, which Substring(1) removes. For
                ' example, 1234 gives "one thousand two hundred and thirty-four".
                Words = NumToString(CDec(Text), " and")
                Words = Words.Substring(1)
                chopTheEnd = Words.Length
                ' Exact hundreds end in the conjunction, e.g. 300 gives "three hundred and", so
                ' the trailing " and" is cut off here.
                If Words.EndsWith(" and", StringComparison.Ordinal) Then
                    Operations(TempInt).Question = Words.Substring(0, chopTheEnd - 4)
                Else
                    Operations(TempInt).Question = Words
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Numbers below 1000 are built directly from their hundreds, tens and units. Larger numbers
    ''' are split into three-digit groups from trillions down, and each group is converted
    ''' recursively and followed by its scale word. Every word or scale added begins with a space,
    ''' so any result starts with a space that callers strip.
    ''' </summary>
    Private Function NumToString(ByVal nNumber As Decimal, Optional ByVal strConjunction As String = "") As String
        'Purpose: to transform a number to
        'a string of English words.
        'From Microsoft help site (pulled as of 23 Jan 09)
        'http://support.microsoft.com/kb/214602 

        Dim bHundreds As Boolean
        Dim bNegative As Boolean

        Dim strTemp As String
        Dim strResult As New StringBuilder
        Dim bDone As Boolean
        Dim XXXX As Decimal
        If nNumber < 0 Then
            bNegative = True
        End If
        ' The sign has already been recorded in bNegative, so only the magnitude of the whole part
        ' is converted.
        nNumber = Math.Abs(Int(nNumber))
        If nNumber < 1000 Then
            'Find the hundreds
            If Convert.ToInt64(nNumber) \ 100 > 0 Then
                strResult.Append(NumToString(Convert.ToInt64(nNumber) \ 100) & _
                " hundred" & strConjunction)
                bHundreds = True
            End If
            'Find the number left when you get rid of the hundreds
            nNumber = nNumber - Convert.ToInt64(nNumber) \ 100 * 100
            'bDone gets set to True if we find the first digit
            'in the process of getting rid of the hundreds-level.
            'See the comment below to understand the logic.
            bDone = False
            'Find the number left when you get rid of the tens level.
            'If it's 0 then we're done. If it's between 1 and 19 then
            'we find it directly.  If it's 20 or greater then we need
            'to get the prefix associated with the last two digits.
            Select Case Convert.ToInt64(nNumber) \ 10
                Case 0
                    Select Case nNumber Mod 10
                        Case 0
                            ' " zero" is added only when there is no hundreds part, so 0 gives "
                            ' zero" but 300 does not end in "hundred zero".
                            If bHundreds = False Then
                                strResult.Append(" zero")
                            End If
                        Case 1
                            strResult.Append(" one")
                        Case 2
                            strResult.Append(" two")
                        Case 3
                            strResult.Append(" three")
                        Case 4
                            strResult.Append(" four")
                        Case 5
                            strResult.Append(" five")
                        Case 6
                            strResult.Append(" six")
                        Case 7
                            strResult.Append(" seven")
                        Case 8
                            strResult.Append(" eight")
                        Case 9
                            strResult.Append(" nine")
                    End Select
                    bDone = True
                Case 1
                    Select Case nNumber Mod 10
                        Case 0
                            strResult.Append(" ten")
                        Case 1
                            strResult.Append(" eleven")
                        Case 2
                            strResult.Append(" twelve")
                        Case 3
                            strResult.Append(" thirteen")
                        Case 4
                            strResult.Append(" fourteen")
                        Case 5
                            strResult.Append(" fifteen")
                        Case 6
                            strResult.Append(" sixteen")
                        Case 7
                            strResult.Append(" seventeen")
                        Case 8
                            strResult.Append(" eighteen")
                        Case 9
                            strResult.Append(" nineteen")
                    End Select
                    bDone = True
                Case 2
                    strResult.Append(" twenty")
                Case 3
                    strResult.Append(" thirty")
                Case 4
                    strResult.Append(" forty")
                Case 5
                    strResult.Append(" fifty")
                Case 6
                    strResult.Append(" sixty")
                Case 7
                    strResult.Append(" seventy")
                Case 8
                    strResult.Append(" eighty")
                Case 9
                    strResult.Append(" ninety")
            End Select
            ' For 20 to 99 the units word is joined with a hyphen after its leading space is
            ' removed, so 45 gives " forty-five". A units digit of 0 adds nothing, so 40 gives "
            ' forty".
            If bDone = False Then
                'Get units digit
                If nNumber Mod 10 <> 0 Then
                    strTemp = NumToString(nNumber Mod 10, strConjunction)
                    strResult.Append("-" & strTemp.Substring(1))
                End If
            End If
        Else
            'It's >= 1000
            XXXX = 1000000000000D
            ' XXXX steps through 10^12, 10^9, 10^6, 10^3 and 1, and the loop stops once it falls
            ' below 1.
            Do While XXXX >= 1
                If nNumber >= XXXX Then
                    ' For 1234, the 10^3 pass appends " one" and " thousand" and leaves 234. The
                    ' pass at 1 then appends " two hundred and thirty-four" with no scale word.
                    strResult.Append(NumToString(Int(nNumber / _
                          XXXX), strConjunction))
                    ' The exponent of XXXX is rounded to the nearest integer, so the match on 12,
                    ' 9, 6 or 3 holds even if Math.Log returns a value just below the exact one.
                    ' Exponent 0 adds no scale word.
                    Select Case Int(Math.Log(Convert.ToDouble(XXXX)) / Math.Log(10) + 0.5)
                        Case 12
                            strResult.Append(" trillion")
                        Case 9
                            strResult.Append(" billion")
                        Case 6
                            strResult.Append(" million")
                        Case 3
                            strResult.Append(" thousand")
                    End Select
                    ' The converted group is removed, so later passes see only the lower digits.
                    nNumber = nNumber - Int(nNumber / XXXX) * XXXX
                End If
                XXXX /= 1000
            Loop
        End If


        'bNegative gets set to True if we started with a negative number
        If bNegative Then
            ' " negative" also starts with a space, so the leading-space convention still holds.
            strResult.Insert(0, " negative")
        End If

        'Return the result
        'to sender
        Return strResult.ToString

    End Function

    ''' <summary>
    ''' The UI values are copied into the settings before serializing, so the file reflects what is
    ''' currently on screen.
    ''' </summary>
    Public Overrides Sub SaveActivitySettings()

        Me.ActivitySettings.SaveSpecificSettings(ActivityUI)
        Me.ActivitySettings.SaveSettings(Me, ActivityUI.ActivityLayoutSettings)

        Dim fileName As String = Workspace.ApplicationDataFolder & "\" & ActivityName.ToLowerInvariant & ".xml"
        Dim myFileWriter As StreamWriter = Nothing

        ' Any exception during writing is caught and nothing further is done. The Finally block
        ' still closes the writer if it was opened.
        Try
            myFileWriter = New StreamWriter(fileName)
            Dim mySerializer As XmlSerializer = New XmlSerializer(Me.ActivitySettings.GetType)
            mySerializer.Serialize(myFileWriter, Me.ActivitySettings)
        Catch e As Exception

        Finally
            If myFileWriter IsNot Nothing Then
                myFileWriter.Close()
            End If
        End Try

    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The UI is disposed only when called through the public Dispose. disposedValue is set in
        ' every case, so repeated calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then
                _activityUI.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Cleanup has already run, so the finalizer is skipped.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
End Namespace
