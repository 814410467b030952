Imports SearchWidget

''' <summary>
''' SearchRuleControl and SRule as AdvancedSearch uses them: a stored rule is given to a new control
''' through SrchRule, the control is placed on the form, and the rule read back is the same.
''' </summary>
Public Class SearchWidgetTests

    ''' <summary>
    ''' The rule is assigned before the control is added and the form shown, so whatever the control
    ''' does when it is created and shown runs on a control that already holds the rule. DoEvents
    ''' lets the pending show messages run before SrchRule is read back. The value is read inside
    ''' Using, while the form and control still exist.
    ''' </summary>
    Private Shared Function RoundTrip(ByVal rule As SRule) As SRule
        Using host As New Form
            Dim ctrl As New SearchRuleControl
            ctrl.SrchRule = rule
            host.Controls.Add(ctrl)
            host.Show()
            Application.DoEvents()
            Return ctrl.SrchRule
        End Using
    End Function

    <Fact>
    Public Sub TextRuleComesBackTheSame()
        ' Each field of the text rule gets its own distinct value, so a field the control drops or
        ' swaps fails its own assert rather than passing by chance.
        Dim rule As New SRule
        rule.FilterTypeText = "Item title"
        rule.FilterType = SRule.FilterTypes.Text
        rule.FilterOperator = "does not contain"
        rule.FilterCriterion = "mp3"
        rule.FilterLogicalOperator = "or"
        rule.FilterEnclosureOption = SRule.FilterEnclosureOptions.WithEnclosures
        rule.FilterSequence = 2

        Dim back As SRule = RoundTrip(rule)
        Assert.Equal("Item title", back.FilterTypeText)
        Assert.Equal(SRule.FilterTypes.Text, back.FilterType)
        Assert.Equal("does not contain", back.FilterOperator)
        Assert.Equal("mp3", back.FilterCriterion)
        Assert.Equal("or", back.FilterLogicalOperator)
        Assert.Equal(SRule.FilterEnclosureOptions.WithEnclosures, back.FilterEnclosureOption)
        Assert.Equal(2, back.FilterSequence)
    End Sub

    <Fact>
    Public Sub DateAndSizeRulesKeepTheirValues()
        ' 2004 is a leap year, so 29 February is a valid date only when year, month and day are
        ' kept together. The assert reads them back combined through FilterDate, not as three
        ' separate fields.
        Dim dateRule As New SRule
        dateRule.FilterTypeText = "Item pub date"
        dateRule.FilterType = SRule.FilterTypes.Time
        dateRule.FilterOperator = "is after"
        dateRule.FilterLogicalOperator = "where"
        dateRule.FilterYear = 2004
        dateRule.FilterMonth = 2
        dateRule.FilterDay = 29
        Dim back As SRule = RoundTrip(dateRule)
        Assert.Equal(SRule.FilterTypes.Time, back.FilterType)
        Assert.Equal("is after", back.FilterOperator)
        Assert.Equal(New Date(2004, 2, 29), back.FilterDate)

        ' The size rule sets no criterion, and the round trip must give back an empty string for
        ' it; Assert.Equal would fail on Nothing.
        Dim sizeRule As New SRule
        sizeRule.FilterTypeText = "File size"
        sizeRule.FilterType = SRule.FilterTypes.Size
        sizeRule.FilterOperator = "is larger than"
        sizeRule.FilterLogicalOperator = "and"
        sizeRule.FilterFileSize = 12
        back = RoundTrip(sizeRule)
        Assert.Equal(SRule.FilterTypes.Size, back.FilterType)
        Assert.Equal(12, back.FilterFileSize)
        Assert.Equal("", back.FilterCriterion)
    End Sub
End Class
