' Resets the rate, thickness and frequency graphs on the remain form. Each graph has its
' horizontal range set from the GraphXRange setting, then its data cleared, then its changes
' applied.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ALNENEX
Module modGraph
    '******************************************************************************
    '*    Sub/Function Name: GraphInit               
    '******************************************************************************
    Sub GraphInit()
        ' A failure shows the full exception text in a warning box and stops the reset, so the
        ' graphs after the failing one are left as they were.
        Try
            Dim g As ALNENEXGraph

            'ALL GRAPHS

            'HORIZONTAL AXES
            g = remain.rateGraph
            g.setXLimits(0, My.Settings.GraphXRange)
            g.resetData()
            g.applyChanges()
            g = Nothing

            g = remain.thickGraph
            g.setXLimits(0, My.Settings.GraphXRange)
            g.resetData()
            g.applyChanges()
            g = Nothing

            g = remain.freqGraph
            g.setXLimits(0, My.Settings.GraphXRange)
            g.resetData()
            g.applyChanges()
            g = Nothing

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Module
