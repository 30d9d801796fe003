' Builds a vocabulary activity whose kind is chosen by its name string. Construction numbers the
' title from a shared per-kind counter, creates the document, loads saved layout settings from an
' XML file named after the activity, and subscribes to the layout panel's generate event. Generate
' fixes up the sheet-count text boxes, then clears and refills the shared VocabularyData array
' through the matching kind's GetVocabData. It copies the entries picked by a RandomGenerator
' index array into Operations and hands off to the base class to build, fill and show pages.
' SaveActivitySettings writes the settings back to the same file the constructor reads, and
' Dispose releases the owned UI control.
Imports System.IO
Imports System.Xml.Serialization


Namespace ZallaLor
Public Class VocabularyActivity
    Inherits Activity
    Implements IDisposable

#Region "Properties"

    ''' <summary>
    ''' The name must match one of the Case strings below for the title to be numbered; any other
    ''' name leaves ActivityTitle unchanged but still loads settings from a file named after it.
    ''' </summary>
    Sub New(ByVal activityName As String)

        Me.ActivityName = activityName

        ' Each known name increments its own shared counter before the title is formed, so the
        ' first Antonyms activity in a process is titled "Antonyms 1" and the next "Antonyms 2";
        ' the counters are never decremented.
        Select Case activityName
            Case "Antonyms"
                m_antonymsCount += 1
                ActivityTitle = activityName & " " & m_antonymsCount.ToString
            Case "Synonyms"
                m_synonymsCount += 1
                ActivityTitle = activityName & " " & m_synonymsCount.ToString
            Case "French - English"
                m_frenchEnglishCount += 1
                ActivityTitle = activityName & " " & m_frenchEnglishCount.ToString
            Case "Literary Terms"
                m_literaryTermsCount += 1
                ActivityTitle = activityName & " " & m_literaryTermsCount.ToString
            Case "Countries and Capitals"
                m_countriesCapitalsCount += 1
                ActivityTitle = activityName & " " & m_countriesCapitalsCount.ToString
            Case "Dolch Sight Words"
                m_dolchSightWordsCount += 1
                ActivityTitle = activityName & " " & m_dolchSightWordsCount.ToString
            Case "Periodic Table"
                m_periodicTableCount += 1
                ActivityTitle = activityName & " " & m_periodicTableCount.ToString
            Case "States and Capitals"
                m_statesCapitalsCount += 1
                ActivityTitle = activityName & " " & m_statesCapitalsCount.ToString
            Case "Past Tense"
                m_pastTenseCount += 1
                ActivityTitle = activityName & " " & m_pastTenseCount.ToString
            Case "Plurals"
                m_pluralsCount += 1
                ActivityTitle = activityName & " " & m_pluralsCount.ToString
            Case "Rhyming Words"
                m_rhymingWordsCount += 1
                ActivityTitle = activityName & " " & m_rhymingWordsCount.ToString
        End Select
        Document = New Document(Me)

        ' Must come after ActivityName is assigned, because the settings file path is built from
        ' it.
        GetActivitySettings()

        AddHandler ActivityUI.ActivityLayoutSettings.OnGenerateActivity, AddressOf OnGenerateLayout
    End Sub
    ''' <summary>
    ''' Reads the XML settings file for this activity name; for example, "French - English" maps to
    ''' "french - english.xml" in the application data folder. A file that fails to deserialize is
    ''' closed and deleted, so the next construction starts from defaults instead of failing again.
    ''' ApplySettings runs in every case, using the field-initialized ActivitySettings when nothing
    ''' was loaded.
    ''' </summary>
    Private Sub GetActivitySettings()
        'function should only run during New() Sub and shouldn't be used anywhere else

        Dim filepath As String
        'settings file contains the information created when the SaveSettings method is invoked.
        filepath = Workspace.ApplicationDataFolder & "\" & ActivityName.ToLowerInvariant & ".xml"

        If File.Exists(filepath) Then
            Dim reader As New StreamReader(filepath)
            Dim deserializer As New XmlSerializer(GetType(ActivitySettings))

            Try
                'Retrieves the settings saved in the xml file. 
                ActivitySettings = CType(deserializer.Deserialize(reader), ActivitySettings)
                reader.Close()
            Catch ex As Exception
                reader.Close()
                System.IO.File.Delete(filepath)
            End Try
        End If

        'Uses the default activity settings if none could be loaded
        ActivitySettings.ApplySettings(Me, ActivityUI.ActivityLayoutSettings)
    End Sub

    ''' <summary>
    ''' Docks the single UI instance to fill its host before returning it; every call returns the
    ''' same control.
    ''' </summary>
    Public Overrides Function AcquireActivityUI() As System.Windows.Forms.UserControl
        ActivityUI.Dock = DockStyle.Fill
        Return ActivityUI
    End Function
    Public Overrides Function AcquirePictureBoxPage() As PictureBox
        Return ActivityUI.PictureBoxPage
    End Function
    Public Overrides Function AcquireActivityLayoutSettings() As ActivityLayoutSettings
        Return ActivityUI.ActivityLayoutSettings
    End Function

    Public Overrides Sub Generate()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Blank or exactly "0" card-sheet text is replaced with the stringNumber1 resource. Blank
        ' call-sheet text gets stringNumber0, and "0" is accepted there as it is.
        If ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text.Trim = String.Empty Or _
          ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = "0" Then
            ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = My.Resources.stringNumber1
        End If
        If ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text.Trim = String.Empty Then
            ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text = My.Resources.stringNumber0
        End If

        ' Fixed order: Operations are reset, then GenerateData overwrites their first entries, and
        ' only then do the base-class column loading, page building, page filling and display run.
        ResetOperations()
        GenerateData()
        MyBase.LoadDataColumnValues()
        BuildPages(ActivityUI.ActivityLayoutSettings)
        LoadPageData(ActivityUI.ActivityLayoutSettings)
        ShowDocument(ActivityUI.PictureBoxPage)

        RefreshPageSize()
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Private Sub GenerateData()
        Dim intIndex As Integer
        ' Clears entries 0 to 99 so that answers left from an earlier Generate are not counted
        ' again below.
        For intIndex = 0 To 99
            VocabularyData.VocabData(intIndex).Answer = ""
            VocabularyData.VocabData(intIndex).Question = ""
        Next

        ' A name that matches no Case leaves the cleared entries empty, so nothing is counted and
        ' no operation is filled.
        Select Case ActivityName
            Case "Literary Terms"
                LiteraryTerms.GetVocabData()
            Case "Antonyms"
                Antonyms.GetVocabData()
            Case "Synonyms"
                Synonyms.GetVocabData()
            Case "French - English"
                French.GetVocabData()
            Case "Countries and Capitals"
                CountriesCapitals.GetVocabData()
            Case "Dolch Sight Words"
                DolchSightWords.GetVocabData()
            Case "Periodic Table"
                PeriodicTable.GetVocabData()
            Case "States and Capitals"
                StatesCapitals.GetVocabData()
            Case "Past Tense"
                PastTense.GetVocabData()
            Case "Plurals"
                Plurals.GetVocabData()
            Case "Rhyming Words"
                RhymingWords.GetVocabData()
        End Select

        'Count the number of defined questions and answers.
        Dim intCount As Integer
        ' Counts entries with a non-empty Answer anywhere in 0 to 99, whether or not they are
        ' contiguous; an entry with a question but an empty answer is not counted.
        For intIndex = 0 To 99
            If VocabularyData.VocabData(intIndex).Answer <> "" Then
                intCount += 1
            End If
        Next
        ' The declared bound is the upper index, so intCount = 25 gives 26 elements (indices 0 to
        ' 25), of which only the first 25 are read below.
        Dim arrRandomNumber(intCount) As Integer
        Dim objRandomGenerator As RandomGenerator
        objRandomGenerator = New RandomGenerator()
        ' The array is filled in place, and its values are then used directly as VocabData
        ' indices.
        objRandomGenerator.RandomNumbers(arrRandomNumber)

        ' Writes Operations 0 to intCount - 1; when intCount is 0, the loop body never runs.
        For intIndex = 0 To intCount - 1
            Operations(intIndex).Question = VocabularyData.VocabData(arrRandomNumber(intIndex)).Question
            Operations(intIndex).Answer = VocabularyData.VocabData(arrRandomNumber(intIndex)).Answer
        Next
    End Sub

    ''' <summary>
    ''' SaveSettings runs before serialization, so whatever it records on ActivitySettings is what
    ''' gets written, to the same path that GetActivitySettings reads.
    ''' </summary>
    Public Overrides Sub SaveActivitySettings()
        'Save the layout values for this activity type.
        Me.ActivitySettings.SaveSettings(Me, ActivityUI.ActivityLayoutSettings)

        Dim filepath As String
        filepath = Workspace.ApplicationDataFolder & "\" & ActivityName.ToLowerInvariant & ".xml"
        Dim stream As StreamWriter = Nothing

        ' StreamWriter replaces any existing file. Any exception while opening or serializing is
        ' caught and ignored, and Finally closes the writer only if it was created.
        Try
            'Create the workspace settings serializer and stream writer
            stream = New StreamWriter(filepath)
            Dim serializer As New XmlSerializer(ActivitySettings.GetType)

            'Serialize to the file using the stream
            serializer.Serialize(stream, ActivitySettings)
        Catch ex As Exception
        Finally
            If stream IsNot Nothing Then
                stream.Close()
            End If
        End Try
    End Sub

#End Region

#Region "Toolbar Support"


#End Region

#Region "Variables"

    ''' <summary>
    ''' These counters are Shared, so numbering continues across every VocabularyActivity in the
    ''' process, with one counter for each name handled in the constructor.
    ''' </summary>
    Private Shared m_antonymsCount As Integer
    Private Shared m_synonymsCount As Integer
    Private Shared m_frenchEnglishCount As Integer
    Private Shared m_countriesCapitalsCount As Integer
    Private Shared m_literaryTermsCount As Integer
    Private Shared m_dolchSightWordsCount As Integer
    Private Shared m_periodicTableCount As Integer
    Private Shared m_statesCapitalsCount As Integer
    Private Shared m_pastTenseCount As Integer
    Private Shared m_pluralsCount As Integer
    Private Shared m_rhymingWordsCount As Integer
    ''' <summary>
    ''' Created with each instance; Dispose(True) disposes whichever control this field holds at
    ''' that time.
    ''' </summary>
    Private _activityUI As New VocabularyActivityUI
    Private _activitySettings As New ActivitySettings

    Public Property ActivityUI() As VocabularyActivityUI
        Get
            Return _activityUI
        End Get
        Set(ByVal value As VocabularyActivityUI)
            _activityUI = value
        End Set
    End Property

    Public Property ActivitySettings() As ActivitySettings
        Get
            Return _activitySettings
        End Get
        Set(ByVal value As ActivitySettings)
            _activitySettings = value
        End Set
    End Property

#End Region

#Region " IDisposable Support "
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The UI is disposed only on the first call made with disposing True; once disposedValue
        ' is set, later calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then
                _activityUI.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' Tells the garbage collector not to run a finalizer for this object, since cleanup has
        ' already been done.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
End Namespace
