''' <summary>
''' Dialog that fills a caller-supplied settings object with export choices. OK converts the checked
''' radio buttons and header checkbox into numeric codes and sets Accepted, while Cancel only clears
''' Accepted. Options must be assigned before either button is clicked.
''' </summary>
Public Class RawDataOptionsForm2
    Public Options As RawDataSettings

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        ' The other fields keep their earlier values, so callers should check Accepted before
        ' reading them.
        Options.Accepted = False
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click

        ' If no curve radio is checked, CurveData keeps its previous value.
        If radioCombined.Checked = True Then
            Options.CurveData = 0 'All Forces
        ElseIf radioGasForces.Checked = True Then
            Options.CurveData = 1 'Just Gas Forces
        ElseIf radioInertiaForces.Checked = True Then
            Options.CurveData = 2 'Just Inertia Forces
        ElseIf radioAll.Checked = True Then
            Options.CurveData = 3 'All curves
        End If

        ' Unlike the curve choice, any state falls through to code 2 here.
        If radio1Deg.Checked = True Then
            Options.AngleIncrement = 0 '1 Degree
        ElseIf radio5Deg.Checked = True Then
            Options.AngleIncrement = 1 '5 Degree
        Else
            Options.AngleIncrement = 2 '10 Degree
        End If

        Options.IncludeHeader = chkIncHeader.Checked

        Options.Accepted = True
        Me.Close()
    End Sub

    Private Sub RawDataOptionsForm2_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
