''' <summary>
''' A dialog that records, in shared PlotHelpers fields, how a suction-versus-discharge plot should
''' be driven, and the caller reads those fields after it closes. Load resets DialogAccepted,
''' ReportMode and FixedBhp. Continue sets them from the chosen option, and Cancel leaves
''' DialogAccepted False. Entering a positive desired load selects radio1.
''' </summary>
Public Class SuctionDischargePlotDialog

    Private Sub cmdContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles cmdContinue.Click
        If Me.radio0.Checked = True Then
            ' one or more load steps will be selected so turn off the current selection and get them by clicking the check boxes
            PlotHelpers.ReportMode = 0
            PlotHelpers.FixedBhp = 0
        Else
            ' The second option takes the load from ucDesiredLoad; zero or negative values show a
            ' message and keep the dialog open with DialogAccepted still False.
            PlotHelpers.FixedBhp = ucDesiredLoad.ReturnValue
            ' desired load must be positive value
            If PlotHelpers.FixedBhp <= 0 Then
                Dim msg As New ACI_Message_Box.ACIMsgBox()
                msg.Display(PlotHelpers.LocalizedText.GetString("sInvalidDesiredLoad"), MsgBoxStyle.OkOnly, _
                            "eRCM Viewer", _
                            "", _
                            PlotHelpers.LocalizedText.GetString("sOk"), _
                            "", Nothing, Nothing)
                Exit Sub
            Else
                ' With no load step selected, ReportMode keeps the 0 set on load, so a desired
                ' load of 500 gives ReportMode 0 and FixedBhp 500.
                If MainForm.lstLoadSteps.SelectedIndex >= 0 Then
                    ' An unchecked selected step aborts Continue.
                    If MainForm.lstLoadSteps.GetItemChecked(MainForm.lstLoadSteps.SelectedIndex) Then
                        ' there is a load step selected and it is Accepted
                        PlotHelpers.ReportMode = 2
                    Else
                        ' there is a load step selected and but no accepted data
                        Dim msg As New ACI_Message_Box.ACIMsgBox()
                        msg.Display(PlotHelpers.LocalizedText.GetString("sNoLSSelected"), MsgBoxStyle.OkOnly, _
                                    "eRCM Viewer", _
                                    "", _
                                    PlotHelpers.LocalizedText.GetString("sOk"), _
                                    "", Nothing, Nothing)
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' Reached only after the input checks above pass.
        PlotHelpers.DialogAccepted = True
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles cmdCancel.Click
        PlotHelpers.DialogAccepted = False
        Me.Close()
    End Sub

    Private Sub frmPsVsPd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MyBase.Load
        ' Cleared so values from an earlier showing do not carry over if the form closes without
        ' either button.
        PlotHelpers.DialogAccepted = False
        PlotHelpers.ReportMode = 0
        PlotHelpers.FixedBhp = 0
    End Sub

    Private Sub radio1_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles radio1.Click
        ' Moves focus to the load field so the user can type a value straight away.
        ucDesiredLoad.Focus()
    End Sub

    Private Sub ucDesiredLoad_TextAltered(ByVal sText As Object) _
            Handles ucDesiredLoad.TextAltered
        ' Zero or negative input leaves the radio selection unchanged.
        If ucDesiredLoad.ReturnValue > 0 Then
            radio1.Checked = True
        End If
    End Sub

End Class
