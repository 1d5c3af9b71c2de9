' Dialog for display options: on Load it copies the shared global settings into its controls, and
' on OK it writes them back, resizes the rate filters and reapplies lock, layout and top-most
' state to the remain form. Cancel closes without writing anything.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ALNENEX
Public Class DisplaySettings

    Dim optUnits(3) As RadioButton
#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' optUnits lets Load and OK reach the unit buttons by index; slot 3 stays empty.
        optUnits(0) = _optUnits_0
        optUnits(1) = _optUnits_1
        optUnits(2) = _optUnits_2

        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        gcRateFilter(0).Size = numFilter.Value
        gnOnTop = chkOnTop.CheckState
        gbEditLocked = chkLock.CheckState
        glRate = cboRate.SelectedIndex

        ' Rate choice 0 shows one decimal place, any other choice shows two.
        If glRate = 0 Then
            glRateFmt = "0.0"
        Else
            glRateFmt = "0.00"
        End If

        If optUnits(0).Checked Then
            glUnits = UNITS_KA
        ElseIf optUnits(1).Checked Then
            glUnits = UNITS_NM
        ElseIf optUnits(2).Checked Then
            glUnits = UNITS_A
        End If

        ' Only sizes 1 to 99 reach every channel; channel 0 was already set above either way.
        If 1 <= numFilter.Value And numFilter.Value <= 99 Then

            Dim I As Integer
            For I = 0 To LAST_CHAN
                gcRateFilter(I).Size = numFilter.Value
            Next I
        End If


        remain.EditLocked = (gbEditLocked <> 0)
        remain.FormInit()
        remain.TopMost = (gnOnTop > 0)

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub DisplaySettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        numFilter.Value = gcRateFilter(0).Size
        chkOnTop.CheckState = gnOnTop
        chkLock.CheckState = gbEditLocked
        cboRate.SelectedIndex = glRate
        ' glUnits must be 0, 1 or 2, as only those slots hold buttons.
        optUnits(glUnits).Checked = True
    End Sub
End Class
