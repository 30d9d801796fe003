' Builds a worksheet that pairs decimal numbers with their Roman numerals. The constructor titles
' the instance, loads saved settings from an XML file in the application data folder, pushes them
' into its UI and then subscribes to the UI's regenerate events. Generate fills blank sheet
' counts, draws random numbers in the chosen range, and stores each one as a formatted decimal
' question with a Roman answer. It then builds, loads and shows the pages. SaveActivitySettings
' reverses the settings flow and writes the same XML file.
Imports System.Xml.Serialization
Imports System.IO


Namespace ZallaLor
Public Class RomanNumeralsActivity
    Inherits Activity
    Implements IDisposable

    Sub New(ByVal activityName As String)
        ' The counter is shared and only ever incremented, so the second activity created with
        ' name X is titled "X 2".
        m_activityCount += 1
        Me.ActivityName = activityName
        Me.ActivityTitle = activityName & " " & m_activityCount
        Me.Document = New Document(Me)
        GetActivitySettings()
        ' Handlers are attached only after the settings are applied, so events raised while
        ' applying them do not reach this activity.
        AddHandler ActivityUI.OnGenerateActivity, AddressOf OnGenerateActivity
        AddHandler ActivityUI.ActivityLayoutSettings.OnGenerateActivity, AddressOf OnGenerateLayout
    End Sub

    Private Sub GetActivitySettings()
        ' The path is the lowercased activity name plus ".xml" in the application data folder,
        ' which is the same path SaveActivitySettings writes.
        Dim settingsFilename As String = My.Forms.Workspace.ApplicationDataFolder & "\" & Me.ActivityName.ToLowerInvariant & ".xml"
        If IO.File.Exists(settingsFilename) Then
            Dim reader As New IO.StreamReader(settingsFilename)
            Dim deserializer As New XmlSerializer(GetType(RomanNumeralsSettings))
            Try
                Me.ActivitySettings = DirectCast(deserializer.Deserialize(reader), RomanNumeralsSettings)
                reader.Close()
            Catch ex As Exception
                reader.Close()
                ' An unreadable file is deleted, and the settings created by the field initializer
                ' stay in use.
                File.Delete(settingsFilename)
            End Try
        End If
        ' Settings are applied whether they were loaded from the file or are still the defaults.
        Me.ActivitySettings.ApplySpecificSettings(ActivityUI)
        Me.ActivitySettings.ApplySettings(Me, ActivityUI.ActivityLayoutSettings)
    End Sub

    Public Overrides Function AcquireActivityUI() As System.Windows.Forms.UserControl
        ActivityUI.Dock = DockStyle.Fill
        Return ActivityUI
    End Function

    Public Overrides Function AcquirePictureBoxPage() As PictureBox
        Return Me.ActivityUI.PictureBoxPage
    End Function

    Public Overrides Function AcquireActivityLayoutSettings() As ActivityLayoutSettings
        Return ActivityUI.ActivityLayoutSettings
    End Function

    Public Overrides Sub Generate()
        Cursor.Current = Cursors.WaitCursor
        ' A blank or "0" card-sheet count, and a blank call-sheet count, are replaced with
        ' resource values before the pages are built.
        If ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text.Trim = String.Empty Or
        ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = "0" Then
            ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = My.Resources.stringNumber1
        End If
        If ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text.Trim = String.Empty Then
            ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text = My.Resources.stringNumber0
        End If
        Dim questionsPerPage As Integer = ActivityUI.ActivityLayoutSettings.ComboBoxDataColumnItems.Text
        ' The number of operations is five times the per-page question count, so 10 per page gives
        ' 50 operations.
        Dim numberOfOperations As Integer = questionsPerPage * 5
        ResetOperations()
        GenerateData(numberOfOperations)
        MyBase.LoadDataColumnValues()
        BuildPages(ActivityUI.ActivityLayoutSettings)
        LoadPageData(ActivityUI.ActivityLayoutSettings)
        ShowDocument(ActivityUI.PictureBoxPage)
        Me.RefreshPageSize()
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub GenerateData(ByVal numberOfOperations As Integer)
        With ActivityUI
            If Trim(.TextBoxLow.Text) = "" Then
                .TextBoxLow.Text = 0
            End If
            If Trim(.TextBoxHigh.Text) = "" Then
                .TextBoxHigh.Text = 0
            End If
            ' Both boxes were defaulted to 0 above, so blank text never reaches CInt.
            Dim lowNumber As Integer = CInt(.TextBoxLow.Text)
            Dim highNumber As Integer = CInt(.TextBoxHigh.Text)
            ' The high value is passed plus one: a range typed as 1 to 3999 is passed as 1 and
            ' 4000.
            Me.NumberGenerator.GetMyNumbers(numberOfOperations, lowNumber, highNumber + 1)
            For i = 0 To numberOfOperations - 1
                Me.Operations(i).Answer = ConvertToRoman(Me.NumberGenerator.Numbers(i).Number1)
                ' The question is the number with digit grouping, so 1234 becomes "1,234" with the
                ' current culture's separator.
                Me.Operations(i).Question = Format(NumberGenerator.Numbers(i).Number1, "###,##0")
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Greedy decomposition: each step takes the largest count of 1000, 500, 100, 50, 10 and 5,
    ''' leaving a remainder of 0 to 4 ones. For 1994 the counts are 1, 1, 4, 1, 4, 0 with 4 left,
    ''' which gives "M", "CM", "XC" and "IV", or MCMXCIV. Zero gives an empty string, and thousands
    ''' are never folded, so 5000 gives "MMMMM".
    ''' </summary>
    Private Shared Function ConvertToRoman(ByVal number As Long) As String
        Dim Result As String
        Dim remaining As Long = number
        Dim thousands As Long
        Dim fivehundreds As Long
        Dim hundreds As Long
        Dim fifties As Long
        Dim tens As Long
        Dim fives As Long

        thousands = remaining \ 1000 : remaining = remaining - thousands * 1000
        fivehundreds = remaining \ 500 : remaining = remaining - fivehundreds * 500
        hundreds = remaining \ 100 : remaining = remaining - hundreds * 100
        fifties = remaining \ 50 : remaining = remaining - fifties * 50
        tens = remaining \ 10 : remaining = remaining - tens * 10
        fives = remaining \ 5 : remaining = remaining - fives * 5

        Result = New String("M"c, CInt(thousands))
        ' Four hundreds means 400 or 900, depending on whether a 500 was taken first, so the
        ' subtractive pair replaces the D and C run.
        If hundreds = 4 Then
            If fivehundreds = 1 Then
                Result = Result & "CM"
            Else
                Result = Result & "CD"
            End If
        Else
            Result = Result & New String("D"c, CInt(fivehundreds))
            Result = Result & New String("C"c, CInt(hundreds))
        End If

        If tens = 4 Then
            If fifties = 1 Then
                Result = Result & "XC"
            Else
                Result = Result & "XL"
            End If
        Else
            Result = Result & New String("L"c, CInt(fifties))
            Result = Result & New String("X"c, CInt(tens))
        End If

        ' After the fives step, remaining is 0 to 4, and 4 becomes IX when a five was taken,
        ' otherwise IV.
        If remaining = 4 Then
            If fives = 1 Then
                Result = Result & "IX"
            Else
                Result = Result & "IV"
            End If
        Else
            Result = Result & New String("V"c, CInt(fives))
            Result = Result & New String("I"c, CInt(remaining))
        End If
        Return Result
    End Function

    ''' <summary>
    ''' UI values are copied into the settings object first, so the file reflects the current form.
    ''' Any write or serialization error is ignored, and the Finally block still closes the writer.
    ''' </summary>
    Public Overrides Sub SaveActivitySettings()
        ActivitySettings.SaveSpecificSettings(ActivityUI)
        ActivitySettings.SaveSettings(Me, ActivityUI.ActivityLayoutSettings)
        Dim settingsFilename As String = My.Forms.Workspace.ApplicationDataFolder & "\" & Me.ActivityName.ToLowerInvariant & ".xml"
        Dim settingsWriter As StreamWriter = Nothing
        Try
            settingsWriter = New StreamWriter(settingsFilename)
            ' The serializer uses the settings object's runtime type.
            Dim serializer As New XmlSerializer(Me.ActivitySettings.GetType)
            serializer.Serialize(settingsWriter, Me.ActivitySettings)
        Catch ex As Exception
        Finally
            If settingsWriter IsNot Nothing Then settingsWriter.Close()
        End Try
    End Sub

    Public Property ActivityUI() As RomanNumeralsActivityUI
        Get
            Return _activityUI
        End Get
        Set(ByVal value As RomanNumeralsActivityUI)
            _activityUI = value
        End Set
    End Property

    Public Property ActivitySettings() As RomanNumeralsSettings
        Get
            Return _activitySettings
        End Get
        Set(ByVal value As RomanNumeralsSettings)
            _activitySettings = value
        End Set
    End Property

    Public Property NumberGenerator() As NumberGenerator
        Get
            Return _objNumberGenerator
        End Get
        Set(ByVal value As NumberGenerator)
            _objNumberGenerator = value
        End Set
    End Property

    ''' <summary>
    ''' Shared by all instances, so it feeds the title numbering across the application.
    ''' </summary>
    Private Shared m_activityCount As Integer

    ''' <summary>
    ''' The field initializers create the UI, settings and generator before the constructor body
    ''' runs, so GetActivitySettings always has a default settings object to apply.
    ''' </summary>
    Private _activityUI As New RomanNumeralsActivityUI
    Private _activitySettings As New RomanNumeralsSettings
    Private _objNumberGenerator As New NumberGenerator


#Region " IDisposable Support "
    Private disposedValue As Boolean

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The UI is disposed only on the first explicit Dispose call. The flag is set either way,
        ' so later calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then
                Me._activityUI.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
End Namespace
