''' <summary>
''' One rule of a feed search. The value controls are not in the designer; DressForm builds new ones
''' on each category change, so a typed value is lost when the category switches.
''' </summary>
Public Class SearchRuleControl

    ' holds date filter info
    Private _filterType As SRule.FilterTypes = SRule.FilterTypes.Text
    ''' <summary>
    ''' Date parts of the rule. The month, day and year combo handlers update these, and SrchRule
    ''' reads them back.
    ''' </summary>
    Private _month As Integer = 1
    Private _day As Integer = 1
    Private _year As Integer = 1900

    ''' <summary>
    ''' Not shown in the panel; it changes only through EnclosureFilterOption or a restored rule.
    ''' </summary>
    Private _filterEnclosureOption As SRule.FilterEnclosureOptions = SRule.FilterEnclosureOptions.Both

    ''' <summary>
    ''' SRule is a structure, so this is a private copy and SrchRule passes copies in and out.
    ''' </summary>
    Private _srchRule As SRule
    ' +++++ New For Number
    Private _searchRuleSequenceNumber As Integer = 1

    ''' <summary>
    ''' Matches the designer caption of gbFilter and is stored as the rule's FilterLogicalOperator.
    ''' </summary>
    Private _gbCaption As String = "where"

    ' dynamically added controls
    Private txtCriteria As TextBox
    Private nudSize As NumericUpDown
    ''' <summary>
    ''' WithEvents, so each new combo that DressForm assigns here gets the change handlers below.
    ''' </summary>
    Private WithEvents cboMonth As ComboBox
    Private WithEvents cboDay As ComboBox
    Private WithEvents cboYear As ComboBox
    Private lblUnit As Label

#Region " public property getters & setters "

    ''' <summary>
    ''' Reading rebuilds the rule from the panel every time; writing restores the panel from a rule.
    ''' </summary>
    Public Property SrchRule() As SRule
        Get
            ' set the filter values
            If gbFilter.Controls.Contains(txtCriteria) Then
                ' Contains tells the current value control apart from an older one that DressForm
                ' has removed.
                _srchRule.FilterCriterion = txtCriteria.Text.Trim
            Else
                _srchRule.FilterCriterion = ""
            End If

            If gbFilter.Controls.Contains(nudSize) Then
                _srchRule.FilterFileSize = Convert.ToInt32(nudSize.Value)
            Else
                _srchRule.FilterFileSize = 0
            End If

            ' Display text is stored, not an index. The setter matches the category by this text,
            ' so renaming designer items stops stored rules from restoring.
            _srchRule.FilterOperator = cboOperator.Text
            _srchRule.FilterTypeText = cboFilterCategory.Text
            _srchRule.FilterLogicalOperator = _gbCaption
            _srchRule.FilterType = _filterType

            ' Written for every type. For a non-date rule these hold the last picked date or the
            ' defaults.
            _srchRule.FilterDay = _day
            _srchRule.FilterMonth = _month
            _srchRule.FilterYear = _year

            ' set the filter enclosure option
            _srchRule.FilterEnclosureOption = _filterEnclosureOption

            ' ++++ New For Number 3/24/2005
            ' set the filter sequence number
            _srchRule.FilterSequence = _searchRuleSequenceNumber

            Return _srchRule
        End Get
        Set(ByVal Value As SRule)
            ' Order matters below. Selecting the category fires ChangeFilterCategory, which resets
            ' the operator list and rebuilds the value controls, so the operator and value must be
            ' set after it.
            _srchRule = Value

            ' set the filter category to the stored filter category
            ' assume the item has to be in the combo for this loop
            For cnt As Integer = 0 To cboFilterCategory.Items.Count - 1
                ' Exact, case-sensitive match; when no item matches, the current category stays.
                If cboFilterCategory.Items(cnt).ToString = _srchRule.FilterTypeText Then
                    cboFilterCategory.SelectedIndex = cnt
                End If
            Next

            ' set the filter operator to the stored filter operator
            cboOperator.SelectedItem = _srchRule.FilterOperator

            ' set the filter caption to the stored caption
            FilterLogicalOperatorCaption = _srchRule.FilterLogicalOperator

            ' based on type, set the filter value
            _filterType = _srchRule.FilterType

            ' Relies on the category above having built the controls for this type.
            Select Case _filterType
                Case SRule.FilterTypes.Text
                    ' set the filter text to the stored text
                    txtCriteria.Text = _srchRule.FilterCriterion
                Case SRule.FilterTypes.Size
                    ' set the filter size to the stored size
                    nudSize.Value = _srchRule.FilterFileSize
                Case SRule.FilterTypes.Time
                    ' set the filter date to the stored date
                    _day = _srchRule.FilterDay
                    _month = _srchRule.FilterMonth
                    _year = _srchRule.FilterYear
                    ' Each selection fires a handler that refills the days, resets the day to 1
                    ' and overwrites _month or _year with the combo value.
                    cboMonth.SelectedItem = MonthAsString(_srchRule.FilterMonth)
                    cboYear.SelectedItem = _srchRule.FilterYear
                    ' Refill for the final month and year, then set the day last so the refill
                    ' does not reset it; February in a leap year gives 29 items.
                    FillDaysCombo()

                    ' Day items are Integers, so the stored Integer day matches only when it lies
                    ' within the month's day count.
                    cboDay.SelectedItem = _srchRule.FilterDay
            End Select

            ' set the filter enclosure option
            _filterEnclosureOption = _srchRule.FilterEnclosureOption

            ' ++++ New For Number 3/24/2005
            ' set the filter sequence number
            _searchRuleSequenceNumber = _srchRule.FilterSequence
        End Set
    End Property

    ' ++++ New For Number 3/24/2005
    ' added property definition for search rule sequence number
    Public Property SearchRuleSequenceNumber() As Integer
        Get
            Return _searchRuleSequenceNumber
        End Get
        Set(ByVal Value As Integer)
            _searchRuleSequenceNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' The caption is both the group box text and the stored logical operator.
    ''' </summary>
    Public Property FilterLogicalOperatorCaption() As String
        Get
            Return _gbCaption
        End Get
        Set(ByVal Value As String)
            _gbCaption = Value
            gbFilter.Text = _gbCaption
        End Set
    End Property

    ''' <summary>
    ''' Declared without a type, so it is Object, and the setter converts the value to
    ''' FilterEnclosureOptions on assignment.
    ''' </summary>
    Public Property EnclosureFilterOption()
        Get
            Return _filterEnclosureOption
        End Get
        Set(ByVal Value)
            _filterEnclosureOption = Value
        End Set
    End Property

#End Region

#Region " load code "

    Private Sub SearchRule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A fresh or reset SRule has FilterOperator Nothing. A rule given through SrchRule before
        ' load skips this setup.
        If _srchRule.FilterOperator Is Nothing Then
            ' init
            cboFilterCategory.SelectedItem = cboFilterCategory.Items(0)

            gbFilter.Text = _gbCaption

            txtCriteria.TabIndex = 0

            ' Assigning Nothing to a structure resets every field to its default; it does not make
            ' it null.
            _srchRule = Nothing
        End If
    End Sub

#End Region

#Region " filter category / operator code"

    ''' <summary>
    ''' Maps the category to a filter type, its operator list and its value controls.
    ''' </summary>
    Private Sub ChangeFilterCategory()
        ' sets the back end brains for the control here, add in the 
        ' other filter brains when creating other controls

        Dim lst As String()

        ' Compared in lower case, so each case must be the designer item in lower case, spelling
        ' included, as in "date aquired".
        Select Case LCase(cboFilterCategory.Text)
            Case "feed title"
                _filterType = SRule.FilterTypes.Text
                lst = New String() {"contains", "does not contain", "is", "is not"}
                FillOperatorCombo(lst)
                DressForm(SRule.FilterTypes.Text)
            Case "feed description"
                _filterType = SRule.FilterTypes.Text
                lst = New String() {"contains", "does not contain", "is", "is not"}
                FillOperatorCombo(lst)
                DressForm(SRule.FilterTypes.Text)
            Case "feed category"
                _filterType = SRule.FilterTypes.Text
                lst = New String() {"contains", "does not contain", "is", "is not"}
                FillOperatorCombo(lst)
                DressForm(SRule.FilterTypes.Text)
            Case "item title"
                _filterType = SRule.FilterTypes.Text
                lst = New String() {"contains", "does not contain", "is", "is not"}
                FillOperatorCombo(lst)
                DressForm(SRule.FilterTypes.Text)
            Case "item description"
                _filterType = SRule.FilterTypes.Text
                lst = New String() {"contains", "does not contain", "is", "is not"}
                FillOperatorCombo(lst)
                DressForm(SRule.FilterTypes.Text)
            Case "item category"
                _filterType = SRule.FilterTypes.Text
                lst = New String() {"contains", "does not contain", "is", "is not"}
                FillOperatorCombo(lst)
                DressForm(SRule.FilterTypes.Text)
            Case "item pub date"
                _filterType = SRule.FilterTypes.Time
                lst = New String() {"is before", "is", "is after"}
                FillOperatorCombo(lst)
                DressForm(SRule.FilterTypes.Time)
            Case "date aquired"
                _filterType = SRule.FilterTypes.Time
                lst = New String() {"is before", "is", "is after"}
                FillOperatorCombo(lst)
                DressForm(SRule.FilterTypes.Time)
            Case "posted by"
                _filterType = SRule.FilterTypes.Text
                lst = New String() {"contains", "does not contain", "is", "is not"}
                FillOperatorCombo(lst)
                gbFilter.Controls.Add(txtCriteria)
                DressForm(SRule.FilterTypes.Text)
            Case "file name"
                _filterType = SRule.FilterTypes.Text
                lst = New String() {"contains", "does not contain", "is", "is not"}
                FillOperatorCombo(lst)
                gbFilter.Controls.Add(txtCriteria)
                DressForm(SRule.FilterTypes.Text)
            Case "file size"
                _filterType = SRule.FilterTypes.Size
                lst = New String() {"is smaller than", "is larger than"}
                FillOperatorCombo(lst)
                DressForm(SRule.FilterTypes.Size)
            ' An unmatched category leaves the type, operators and value controls as they were.
            Case Else
                ' this should never happen

        End Select

    End Sub

    ''' <summary>
    ''' Also fires when SrchRule or Load selects a category in code.
    ''' </summary>
    Private Sub cboFilterCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFilterCategory.SelectedIndexChanged
        ChangeFilterCategory()
    End Sub

    ''' <summary>
    ''' The first operator becomes the default. An empty list makes Items(0) throw, which is caught
    ''' and leaves the combo empty.
    ''' </summary>
    Private Sub FillOperatorCombo(ByVal operatorArray() As String)
        cboOperator.Items.Clear()
        Dim itm As String

        Try

            For Each itm In operatorArray
                cboOperator.Items.Add(itm)
            Next

            cboOperator.SelectedItem = cboOperator.Items(0)

        Catch ex As System.Exception

            ' eat it

        End Try
    End Sub

#End Region

#Region " brains of the dynamicos "

    ''' <summary>
    ''' Removes every value control, then builds new instances at Loc, just right of the operator
    ''' combo, which ends at 133 + 121 = 254.
    ''' </summary>
    Private Sub DressForm(ByVal DressStyle As SRule.FilterTypes)
        ' adds new filter value controls to the form

        Dim Loc As New Point(268, 18)

        ' remove any added controls
        If gbFilter.Controls.Contains(txtCriteria) Then gbFilter.Controls.Remove(txtCriteria) : txtCriteria.Dispose() : txtCriteria = Nothing
        If gbFilter.Controls.Contains(cboMonth) Then gbFilter.Controls.Remove(cboMonth) : cboMonth.Dispose() : cboMonth = Nothing
        If gbFilter.Controls.Contains(cboDay) Then gbFilter.Controls.Remove(cboDay) : cboDay.Dispose() : cboDay = Nothing
        If gbFilter.Controls.Contains(cboYear) Then gbFilter.Controls.Remove(cboYear) : cboYear.Dispose() : cboYear = Nothing
        If gbFilter.Controls.Contains(nudSize) Then gbFilter.Controls.Remove(nudSize) : nudSize.Dispose() : nudSize = Nothing
        If gbFilter.Controls.Contains(lblUnit) Then gbFilter.Controls.Remove(lblUnit) : lblUnit.Dispose() : lblUnit = Nothing

        ' different internal settings based on what style of searchrule is created
        Select Case DressStyle
            Case SRule.FilterTypes.Text
                ' text entry style
                txtCriteria = New TextBox
                txtCriteria.Size = New Size(300, 20)
                txtCriteria.Location = Loc
                txtCriteria.Focus()
                gbFilter.Controls.Add(txtCriteria)

            Case SRule.FilterTypes.Size
                ' numericupdown control
                nudSize = New NumericUpDown
                nudSize.Size = New Size(60, 20)
                nudSize.Location = Loc

                ' label to display mb
                lblUnit = New Label
                lblUnit.Text = "MB"
                ' Placed at the right edge of the 60 px box; the 3 px drop lines the label text up
                ' with the box text.
                lblUnit.Location = New Point(Loc.X + 60, Loc.Y + 3)

                ' add the controls to the form
                gbFilter.Controls.Add(nudSize)
                gbFilter.Controls.Add(lblUnit)

            Case SRule.FilterTypes.Time
                ' combo boxes for day, month, year
                Dim Size As New Size(50, 21)

                ' month
                cboMonth = New ComboBox
                With cboMonth
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Size = Size
                    .Location = Loc
                End With
                ' Selecting the month below fires cboMonth_SelectedIndexChanged before the new day
                ' and year combos exist. FillDaysCombo then fails quietly, as the previous ones
                ' are gone, and _month becomes the current month.
                gbFilter.Controls.Add(cboMonth)

                ' set month list
                Dim theMonthList() As String = {"Jan", "Feb", "Mar", "Apr", "May", _
                                                "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"}
                cboMonth.Items.Clear()

                ' fill the cbo
                For Each strMonth As String In theMonthList
                    cboMonth.Items.Add(strMonth)
                Next

                ' Set The Combo Box To The Initial Month.

                cboMonth.SelectedItem = MonthAsString(Now.Month)

                ' day 
                cboDay = New ComboBox
                With cboDay
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Size = Size
                    ' Gaps are 7 px: month at 268, day at 268 + 50 + 7 = 325, year at 325 + 50 + 7
                    ' = 382.
                    .Location = New Point(Loc.X + cboMonth.Size.Width + 7, Loc.Y)
                End With
                gbFilter.Controls.Add(cboDay)

                ' year
                cboYear = New ComboBox
                With cboYear
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    .Size = New Size(60, 21)
                    .Location = New Point(cboDay.Location.X + cboDay.Size.Width + 7, Loc.Y)
                End With
                gbFilter.Controls.Add(cboYear)

                ' set years from 2000 through next year
                Dim cntr As Integer = 2000
                ' set up the years final combo
                cboYear.Items.Clear()
                ' Years run from 2000 through next year, so for a current year Y the last item is
                ' Y + 1. Items are Integers, so SelectedItem must be given an Integer.
                Do Until (cntr >= Now.Date.Year + 2)
                    cboYear.Items.Add(cntr)
                    cntr = cntr + 1
                Loop

                ' Set The Combo Box To The Initial Year.
                cboYear.SelectedItem = Now.Date.Year

                ' Needs both month and year set. It selects day 1, which the next line replaces
                ' with today's day.
                FillDaysCombo()

                ' Default The Day To Today.
                cboDay.SelectedItem = Now.Date.Day
        End Select
    End Sub

    ' populates the day combo
    Private Sub FillDaysCombo()
        Dim gc As New System.Globalization.GregorianCalendar

        ' The year text is converted to Integer and the month goes through MonthAsInt. Empty year
        ' text or an unknown month (0) throws before the list is cleared, so the old day list
        ' stays. Nothing as the era means the current era.
        Try

            Dim cnt As Integer
            ' Get The Number Of Days In The Selected Month And Year.
            Dim Days As Integer = gc.GetDaysInMonth(cboYear.Text, MonthAsInt(cboMonth.Text), Nothing)

            ' Add The Number Of Days To The Combobox.

            cboDay.Items.Clear()

            ' Integer items, so days are matched as Integers, not text.
            For cnt = 1 To Days
                cboDay.Items.Add(cnt)
            Next

            ' select first day
            cboDay.SelectedItem = cboDay.Items(0)

        Catch ex As System.Exception

            ' eat every exception

        End Try
    End Sub

    ' converts month combo value to integer
    Private Function MonthAsInt(ByVal Month As String) As Integer
        ' Exact, case-sensitive match against the month combo items; any other text returns 0.
        Select Case Month
            Case "Jan"
                Return 1
            Case "Feb"
                Return 2
            Case "Mar"
                Return 3
            Case "Apr"
                Return 4
            Case "May"
                Return 5
            Case "Jun"
                Return 6
            Case "Jul"
                Return 7
            Case "Aug"
                Return 8
            Case "Sep"
                Return 9
            Case "Oct"
                Return 10
            Case "Nov"
                Return 11
            Case "Dec"
                Return 12
        End Select
    End Function

    ''' <summary>
    ''' Inverse of MonthAsInt; a value outside 1 to 12 returns Nothing.
    ''' </summary>
    Private Function MonthAsString(ByVal Month As Integer) As String
        ' month	     Required . An integer from 1 to 12 to represent Month
        Select Case Month
            Case 1
                Return "Jan"
            Case 2
                Return "Feb"
            Case 3
                Return "Mar"
            Case 4
                Return "Apr"
            Case 5
                Return "May"
            Case 6
                Return "Jun"
            Case 7
                Return "Jul"
            Case 8
                Return "Aug"
            Case 9
                Return "Sep"
            Case 10
                Return "Oct"
            Case 11
                Return "Nov"
            Case 12
                Return "Dec"

        End Select
    End Function

    ''' <summary>
    ''' FillDaysCombo selects day 1, so a month change also resets _day to 1 through cboDay's
    ''' handler.
    ''' </summary>
    Private Sub cboMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMonth.SelectedIndexChanged
        FillDaysCombo()
        ' pick up month changes
        _month = MonthAsInt(cboMonth.Text)
    End Sub

    ''' <summary>
    ''' As with the month, a year change resets the day to 1.
    ''' </summary>
    Private Sub cboYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboYear.SelectedIndexChanged
        FillDaysCombo()
        ' pick up year changes
        _year = CInt(cboYear.Text)
    End Sub

    ''' <summary>
    ''' _day follows the visible day, parsed back to Integer.
    ''' </summary>
    Private Sub cboDay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDay.SelectedIndexChanged
        ' pick up day changes
        _day = CInt(cboDay.Text)
    End Sub

#End Region

End Class
