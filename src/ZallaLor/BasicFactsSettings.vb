' Holds the settings for basic arithmetic fact activities as serializable properties and moves
' them between those properties and the controls of a BasicFactsActivityUI. SaveSpecificSettings
' reads each range text box and check box into a property, and ApplySpecificSettings writes the
' same values back to the same controls, so the two methods must stay mirror images for settings
' to round-trip. Ranges and limits are kept as the raw text the user typed, with no parsing here,
' while check box states are kept as CheckState numbers.
Imports ZallaLor

Namespace ZallaLor
''' <summary>
''' Serializable, so the auto-property backing fields persist; a new instance offers operand ranges
''' 1 to 9 for all four operations and limits of 10.
''' </summary>
<Serializable()> Public Class BasicFactsSettings
    Inherits ActivitySettings

    ' Added 7/15/07
    Public Property Add1Low As String = "1"
    Public Property Add1High As String = "9"
    Public Property Add2Low As String = "1"
    Public Property Add2High As String = "9"
    Public Property Sub1Low As String = "1"
    Public Property Sub1High As String = "9"
    Public Property Sub2Low As String = "1"
    Public Property Sub2High As String = "9"
    Public Property Mult1Low As String = "1"
    Public Property Mult1High As String = "9"
    Public Property Mult2Low As String = "1"
    Public Property Mult2High As String = "9"
    Public Property Div1Low As String = "1"
    Public Property Div1High As String = "9"
    Public Property Div2Low As String = "1"
    Public Property Div2High As String = "9"
    Public Property LimitSums As String = "10"
    Public Property LimitDifferences As String = "10"
    ''' <summary>
    ''' On/off flags stored as the CheckState number in text form: checked is "1", indeterminate
    ''' "2", and the default "0" restores as Unchecked.
    ''' </summary>
    Public Property LimitSumsOn As String = "0"
    Public Property LimitDifferencesOn As String = "0"

    ' Added <checkstate>
    Public Property AdditionOn As Integer = CheckState.Checked
    Public Property SubtractionOn As Integer
    Public Property MultiplicationOn As Integer
    Public Property DivisionOn As Integer

    ' Added 7/28/2009 to force organization of callsheet by basic facts.
    Public Property AdditionBasicFacts As Integer
    Public Property SubtractionBasicFacts As Integer
    Public Property MultiplicationBasicFacts As Integer
    Public Property DivisionBasicFacts As Integer

    ' Added 4/3/08
    Friend Sub SaveSpecificSettings(activityUI As BasicFactsActivityUI)
        ' SAVE USER INTERFACE SETTINGS
        ' Added 7/15/07
        Add1Low = activityUI.TextBoxAdd1Low.Text
        Add1High = activityUI.TextBoxAdd1High.Text
        Add2Low = activityUI.TextBoxAdd2Low.Text
        Add2High = activityUI.TextBoxAdd2High.Text
        Sub1Low = activityUI.TextBoxSub1Low.Text
        Sub1High = activityUI.TextBoxSub1High.Text
        Sub2Low = activityUI.TextBoxSub2Low.Text
        Sub2High = activityUI.TextBoxSub2High.Text
        Mult1Low = activityUI.TextBoxMult1Low.Text
        Mult1High = activityUI.TextBoxMult1High.Text
        Mult2Low = activityUI.TextBoxMult2Low.Text
        Mult2High = activityUI.TextBoxMult2High.Text
        Div1Low = activityUI.TextBoxDiv1Low.Text
        Div1High = activityUI.TextBoxDiv1High.Text
        Div2Low = activityUI.TextBoxDiv2Low.Text
        Div2High = activityUI.TextBoxDiv2High.Text
        LimitSums = activityUI.TextBoxLimitSums.Text
        LimitDifferences = activityUI.TextBoxLimitDifferences.Text
        ' The enum goes through Integer to String because these two flags are String properties,
        ' unlike the Integer flags below.
        LimitSumsOn = CStr(CInt(activityUI.CheckBoxAddBasicFacts.CheckState))
        LimitDifferencesOn = CStr(CInt(activityUI.CheckBoxLimitDifferences.CheckState))

        ' Added 7/28/09 for LimitSums function
        AdditionOn = activityUI.CheckBoxAddition.CheckState
        SubtractionOn = activityUI.CheckBoxSubtraction.CheckState
        MultiplicationOn = activityUI.CheckBoxMultiplication.CheckState
        DivisionOn = activityUI.CheckBoxDivision.CheckState

        ' Added 7/28/09 for basic facts call sheet organization.
        AdditionBasicFacts = activityUI.CheckBoxLimitSums.CheckState
        SubtractionBasicFacts = activityUI.CheckBoxSubBasicFacts.CheckState
        MultiplicationBasicFacts = activityUI.CheckBoxMultBasicFacts.CheckState
        DivisionBasicFacts = activityUI.CheckBoxDivBasicFacts.CheckState


    End Sub

    ' Added 4/3/08
    Friend Sub ApplySpecificSettings(activityUI As BasicFactsActivityUI)
        With activityUI
            ' Added 7/15/07
            activityUI.TextBoxAdd1Low.Text = Add1Low
            activityUI.TextBoxAdd1High.Text = Add1High
            activityUI.TextBoxAdd2Low.Text = Add2Low
            activityUI.TextBoxAdd2High.Text = Add2High
            activityUI.TextBoxSub1Low.Text = Sub1Low
            activityUI.TextBoxSub1High.Text = Sub1High
            activityUI.TextBoxSub2Low.Text = Sub2Low
            activityUI.TextBoxSub2High.Text = Sub2High
            activityUI.TextBoxMult1Low.Text = Mult1Low
            activityUI.TextBoxMult1High.Text = Mult1High
            activityUI.TextBoxMult2Low.Text = Mult2Low
            activityUI.TextBoxMult2High.Text = Mult2High
            activityUI.TextBoxDiv1Low.Text = Div1Low
            activityUI.TextBoxDiv1High.Text = Div1High
            activityUI.TextBoxDiv2Low.Text = Div2Low
            activityUI.TextBoxDiv2High.Text = Div2High
            activityUI.TextBoxLimitSums.Text = LimitSums
            activityUI.TextBoxLimitDifferences.Text = LimitDifferences

            ' CInt parses the stored text before the cast, so text that is not a whole number
            ' throws here; "1" restores a checked box.
            activityUI.CheckBoxAddBasicFacts.CheckState = CType(CInt(LimitSumsOn), CheckState)
            activityUI.CheckBoxLimitDifferences.CheckState = CType(CInt(LimitDifferencesOn), CheckState)

            ' Added 7/28/09 for LimitSums function
            activityUI.CheckBoxAddition.CheckState = CType(AdditionOn, CheckState)
            activityUI.CheckBoxSubtraction.CheckState = CType(SubtractionOn, CheckState)
            activityUI.CheckBoxMultiplication.CheckState = CType(MultiplicationOn, CheckState)
            activityUI.CheckBoxDivision.CheckState = CType(DivisionOn, CheckState)

            ' Added 7/28/09 for basic facts call sheet organization.
            activityUI.CheckBoxLimitSums.CheckState = CType(AdditionBasicFacts, CheckState)
            activityUI.CheckBoxSubBasicFacts.CheckState = CType(SubtractionBasicFacts, CheckState)
            activityUI.CheckBoxMultBasicFacts.CheckState = CType(MultiplicationBasicFacts, CheckState)
            activityUI.CheckBoxDivBasicFacts.CheckState = CType(DivisionBasicFacts, CheckState)


        End With
    End Sub

End Class
End Namespace
