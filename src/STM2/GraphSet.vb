' A graph settings dialog whose OK button copies its control values into the three graphs on
' remain and into My.Settings, while Cancel closes without touching either. applyChanges first
' writes the shared x-axis range, label interval, eight line colors and scroll step to
' My.Settings. It then configures rateGraph, thickGraph and freqGraph one after another with the
' same pattern: it sets graph properties, stores them back to settings, hands over the color array
' and calls the graph's own applyChanges. Finally it syncs the line-color combos in remain's qpods
' table to the saved colors and refreshes remain.
Option Strict Off
Imports System.Drawing

Partial Friend Class GraphSet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Major label interval control; its value is read once in applyChanges and given unchanged to
    ''' all three graphs.
    ''' </summary>
    Public WithEvents xAxisTextInterval As System.Windows.Forms.NumericUpDown
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Closes without calling applyChanges, so neither the graphs nor My.Settings are changed.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' applyChanges must run before Close because it reads every value from this form's controls.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        applyChanges()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Settings shared by all graphs are computed first, so each graph block below can read them
    ''' from My.Settings or from locals.
    ''' </summary>
    Private Sub applyChanges()

        Dim linePenColors(7) As Drawing.Color
        Dim scrollStep As Single

        ' The range is stored in seconds, for example 2 minutes and 30 seconds gives 2*60+30 =
        ' 150. It is saved before the graph blocks because each block reads it back through
        ' setXRange(My.Settings.GraphXRange()).
        My.Settings.GraphXRange = ((xAxisWidthMins.Value * 60) + xAxisWidthSecs.Value)
        Dim newXMajorInterval As Single = Me.xAxisTextInterval.Value ' save value before this object var gets out of scope
        My.Settings.xAxisTextMajorInterval = newXMajorInterval

        ' A color is overwritten only when its combo has a selection, so an unselected combo keeps
        ' the previously saved color.
        If Me.colorsCombo1.SelectedItem <> Nothing Then
            My.Settings.Line1Color = Drawing.Color.FromName(CStr(Me.colorsCombo1.SelectedItem()))
        End If
        If Me.colorsCombo2.SelectedItem <> Nothing Then
            My.Settings.Line2Color = Drawing.Color.FromName(CStr(Me.colorsCombo2.SelectedItem))
        End If
        If Me.colorsCombo3.SelectedItem <> Nothing Then
            My.Settings.Line3Color = Drawing.Color.FromName(CStr(Me.colorsCombo3.SelectedItem))
        End If
        If Me.colorsCombo4.SelectedItem <> Nothing Then
            My.Settings.Line4Color = Drawing.Color.FromName(CStr(Me.colorsCombo4.SelectedItem))
        End If
        If Me.colorsCombo5.SelectedItem <> Nothing Then
            My.Settings.Line5Color = Drawing.Color.FromName(CStr(Me.colorsCombo5.SelectedItem))
        End If
        If Me.colorsCombo6.SelectedItem <> Nothing Then
            My.Settings.Line6Color = Drawing.Color.FromName(CStr(Me.colorsCombo6.SelectedItem))
        End If
        If Me.colorsCombo7.SelectedItem <> Nothing Then
            My.Settings.Line7Color = Drawing.Color.FromName(CStr(Me.colorsCombo7.SelectedItem))
        End If
        If Me.colorsCombo8.SelectedItem <> Nothing Then
            My.Settings.Line8Color = Drawing.Color.FromName(CStr(Me.colorsCombo8.SelectedItem))
        End If
        ' The array is filled from settings rather than from the combos, so it holds the new color
        ' where one was chosen and the old one elsewhere. Index 0..7 corresponds to Line1..Line8,
        ' and the same array goes to every graph.
        linePenColors(0) = My.Settings.Line1Color
        linePenColors(1) = My.Settings.Line2Color
        linePenColors(2) = My.Settings.Line3Color
        linePenColors(3) = My.Settings.Line4Color
        linePenColors(4) = My.Settings.Line5Color
        linePenColors(5) = My.Settings.Line6Color
        linePenColors(6) = My.Settings.Line7Color
        linePenColors(7) = My.Settings.Line8Color
        ' 25 is the fallback when xAxisScroll has no selection or its text matches none of the
        ' cases below; for example "Step 50%" gives 50.0.
        scrollStep = 25.0
        ' Reused for each of the eight qpods table combos in turn.
        Dim qpodsCol As System.Windows.Forms.ComboBox
        Select Case Me.xAxisScroll.SelectedItem
            Case "Step 5%"
                scrollStep = 5.0
            Case "Step 25%"
                scrollStep = 25.0
            Case "Step 50%"
                scrollStep = 50.0
            Case "Step 75%"
                scrollStep = 75.0
            Case "Step 100%"
                scrollStep = 100.0
        End Select
        ' The persisted scroll step is the same value passed to setScrollFactor on every graph.
        My.Settings.xAxisScroll = scrollStep
        With remain
            ' Each property is assigned on the graph first and then saved from the graph property,
            ' so the setting records what the graph holds after assignment.
            With .rateGraph ' ALNENEXGraph
                .mainTitle = Me.rateTitle.Text()
                My.Settings.rateGraphTitle = .mainTitle
                .yGridSolidZero = Me.rateSolidZeroEnable.Checked
                My.Settings.rateSolidYZero = .yGridSolidZero
                My.Settings.rateGraphYMin = Me.rateYMin.Value()
                My.Settings.rateGraphYMax = Me.rateYMax.Value()
                ' The limits come straight from the min/max controls, the same values saved in the
                ' two settings above.
                .setYLimits(Me.rateYMin.Value, Me.rateYMax.Value)
                ' The x step is fixed at 0.1 for all three graphs and is not persisted.
                .xStep = 0.1
                .setXRange(My.Settings.GraphXRange())
                .setScrollFactor(scrollStep)
                .xGridResolution = Me.rateXGrid.Value()
                My.Settings.rateGraphXGridResolution = .xGridResolution
                .xGridEnable = Me.rateXGridEnable.Checked()
                My.Settings.rateGraphXGridEnable = .xGridEnable
                .xAxisEnabled = Me.rateXTicksEnable.Checked()
                My.Settings.rateGraphXAxisEnable = .xAxisEnabled
                .xAxisTickResolution = Me.rateXAxisRes.Value()
                My.Settings.rateGraphXTickResolution = .xAxisTickResolution
                .yAxisEnabled = Me.rateYTicksEnable.Checked()
                My.Settings.rateGraphYAxisEnable = .yAxisEnabled
                .yAxisTickResolution = Me.rateYAxisRes.Value()
                My.Settings.rateGraphYTickResolution = .yAxisTickResolution
                .yGridEnable = Me.rateYGridEnable.Checked()
                My.Settings.rateGraphYGridEnable = .yGridEnable
                .yGridResolution = Me.rateYGrid.Value()
                My.Settings.rateGraphYGridResolution = .yGridResolution
                .yGridEnable = Me.rateYGridEnable.Checked()
                My.Settings.thickGraphYGridEnable = .yGridEnable

                ' The local copy taken earlier is used, so all three graphs get an identical major
                ' interval.
                .xAxisTextMajorInterval = newXMajorInterval

                ' The color array and the graph's own applyChanges come last, after every property
                ' of this graph has been set.
                .setLineColors(linePenColors)
                .applyChanges()
            End With
            ' Same sequence as the rate graph, except that the Y limits are saved to settings
            ' after setYLimits is called.
            With .thickGraph ' ALNENEXGraph
                .mainTitle = Me.thickTitle.Text()
                My.Settings.thickGraphTitle = .mainTitle
                .yGridSolidZero = Me.thickSolidZeroEnable.Checked
                My.Settings.thickSolidYZero = .yGridSolidZero
                .setYLimits(Me.thickYMin.Value, Me.thickYMax.Value)
                .xStep = 0.1
                .setXRange(My.Settings.GraphXRange())
                .setScrollFactor(scrollStep)

                My.Settings.thickGraphYMin = Me.thickYMin.Value()
                My.Settings.thickGraphYMax = Me.thickYMax.Value()

                .xGridResolution = Me.thickXGrid.Value()
                My.Settings.thickGraphXGridResolution = .xGridResolution
                .xGridEnable = Me.thickXGridEnable.Checked()
                My.Settings.thickGraphXGridEnable = .xGridEnable
                .xAxisEnabled = Me.thickXTicksEnable.Checked()
                My.Settings.thickGraphXAxisEnable = .xAxisEnabled
                .xAxisTickResolution = Me.thickXAxisRes.Value()
                My.Settings.thickGraphXTickResolution = .xAxisTickResolution
                .yAxisEnabled = Me.thickYTicksEnable.Checked()
                My.Settings.thickGraphYAxisEnable = .yAxisEnabled
                .yAxisTickResolution = Me.thickYAxisRes.Value()
                My.Settings.thickGraphYTickResolution = .yAxisTickResolution
                .yGridEnable = Me.thickYGridEnable.Checked()
                My.Settings.thickGraphYGridEnable = .yGridEnable
                .yGridResolution = Me.thickYGrid.Value()
                My.Settings.thickGraphYGridResolution = .yGridResolution
                .yGridEnable = Me.thickYGridEnable.Checked()

                .xAxisTextMajorInterval = newXMajorInterval

                .setLineColors(linePenColors)
                .applyChanges()
            End With

            ' Third graph, configured in the same way from the freq controls.
            With .freqGraph ' ALNENEXGraph
                .mainTitle = Me.freqTitle.Text()
                My.Settings.freqGraphTitle = .mainTitle
                .yGridSolidZero = Me.freqSolidZeroEnable.Checked
                My.Settings.freqSolidYZero = .yGridSolidZero
                .setYLimits(Me.freqYMin.Value, Me.freqYMax.Value)
                .xStep = 0.1
                .setXRange(My.Settings.GraphXRange())
                .setScrollFactor(scrollStep)
                My.Settings.freqGraphYMin = Me.freqYMin.Value()
                My.Settings.freqGraphYMax = Me.freqYMax.Value()

                .xGridResolution = Me.freqXGrid.Value()
                My.Settings.freqGraphXGridResolution = .xGridResolution
                .xGridEnable = Me.freqXGridEnable.Checked()
                My.Settings.freqGraphXGridEnable = .xGridEnable
                .xAxisEnabled = Me.freqXTicksEnable.Checked()
                My.Settings.freqGraphXAxisEnable = .xAxisEnabled
                .xAxisTickResolution = Me.freqXAxisRes.Value()
                My.Settings.freqGraphXTickResolution = .xAxisTickResolution
                .yAxisEnabled = Me.freqYTicksEnable.Checked()
                My.Settings.freqGraphYAxisEnable = .yAxisEnabled
                .yAxisTickResolution = Me.freqYAxisRes.Value()
                My.Settings.freqGraphYTickResolution = .yAxisTickResolution
                .yGridEnable = Me.freqYGridEnable.Checked()
                My.Settings.freqGraphYGridEnable = .yGridEnable
                .yGridResolution = Me.freqYGrid.Value()
                My.Settings.freqGraphYGridResolution = .yGridResolution
                .yGridEnable = Me.freqYGridEnable.Checked()
                My.Settings.freqGraphYGridEnable = .yGridEnable

                .xAxisTextMajorInterval = newXMajorInterval

                ' The same linePenColors array instance is passed to all three graphs.
                .setLineColors(linePenColors)
                .applyChanges()
            End With
            ' update the qpodsTable combo box's selected items:
            With remain
                ' qpodsRows(row, QPODS_TABLE_LINECOLOR) yields the color combo for rows 0..7,
                ' matched to Line1..Line8. FindStringExact returns -1 when the color name is not
                ' in the list, and that clears the combo's selection.
                qpodsCol = .qpodsRows(0, remain.QPODS_TABLE_LINECOLOR)
                qpodsCol.SelectedIndex = qpodsCol.FindStringExact(My.Settings.Line1Color.Name)
                qpodsCol = .qpodsRows(1, remain.QPODS_TABLE_LINECOLOR)
                qpodsCol.SelectedIndex = qpodsCol.FindStringExact(My.Settings.Line2Color.Name)
                qpodsCol = .qpodsRows(2, remain.QPODS_TABLE_LINECOLOR)
                qpodsCol.SelectedIndex = qpodsCol.FindStringExact(My.Settings.Line3Color.Name)
                qpodsCol = .qpodsRows(3, remain.QPODS_TABLE_LINECOLOR)
                qpodsCol.SelectedIndex = qpodsCol.FindStringExact(My.Settings.Line4Color.Name)
                qpodsCol = .qpodsRows(4, remain.QPODS_TABLE_LINECOLOR)
                qpodsCol.SelectedIndex = qpodsCol.FindStringExact(My.Settings.Line5Color.Name)
                qpodsCol = .qpodsRows(5, remain.QPODS_TABLE_LINECOLOR)
                qpodsCol.SelectedIndex = qpodsCol.FindStringExact(My.Settings.Line6Color.Name)
                qpodsCol = .qpodsRows(6, remain.QPODS_TABLE_LINECOLOR)
                qpodsCol.SelectedIndex = qpodsCol.FindStringExact(My.Settings.Line7Color.Name)
                qpodsCol = .qpodsRows(7, remain.QPODS_TABLE_LINECOLOR)
                qpodsCol.SelectedIndex = qpodsCol.FindStringExact(My.Settings.Line8Color.Name)
            End With ' qpods table

            ' Runs once after all three graphs and the qpods table are updated, so remain repaints
            ' with every change at once.
            .Refresh()
        End With ' remain
    End Sub ' apply changes

End Class
