' Lets the user choose which limit errors to report, using check boxes chk0 through chk16 whose
' Tag holds a bit value. All and None change only enabled boxes, and loading with a zero filter
' checks them all. Continue turns the unchecked boxes into the kernel's limits error filter and
' copies it to the user filter.
Partial Public Class LimitErrorsForm

    Private Sub cmdAll_Click(sender As Object, e As EventArgs) Handles cmdAll.Click
        Dim i As Integer
        Dim objChk As CheckBox
        For i = 0 To 16
            objChk = CType(PlotHelpers.FindControlByName(Me, "chk" & i), CheckBox)
            If objChk.Enabled Then objChk.Checked = True
        Next

    End Sub

    Private Sub cmdNone_Click(sender As Object, e As EventArgs) Handles cmdNone.Click
        Dim i As Integer
        Dim objChk As CheckBox
        For i = 0 To 16
            objChk = CType(PlotHelpers.FindControlByName(Me, "chk" & i), CheckBox)
            If objChk.Enabled Then objChk.Checked = False
        Next
    End Sub

    Private Sub frmLimitErrors_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If PlotHelpers.Kernel.ACI_LimitsErrorFilter = 0 Then cmdAll.PerformClick()
    End Sub

    Private Sub cmdContinue_Click(sender As Object, e As EventArgs) Handles cmdContinue.Click
        Dim VarFilt As Integer
        With PlotHelpers.Kernel
            ' Clearing first makes the loop's ORs build the mask only from this pass.
            .ACI_SetLimitsErrorFilter(0)
            For i As Integer = 0 To 16
                Dim objChk As CheckBox = CType(PlotHelpers.FindControlByName(Me, "chk" & i), CheckBox)
                If objChk.Checked = False Then
                    ' An unchecked box adds its Tag bit; for example, Tag 1048576 also adds 8192
                    ' and 134217728.
                    VarFilt = CInt(objChk.Tag)
                    .ACI_SetLimitsErrorFilter(.ACI_LimitsErrorFilter Or CULng(VarFilt))
                    If VarFilt = 1048576 Then .ACI_SetLimitsErrorFilter(.ACI_LimitsErrorFilter Or 8192UL Or 134217728UL)
                End If
            Next

            If .ACI_LimitsErrorFilter <> 0 Then .ACI_SetLimitsErrorFilter(.ACI_LimitsErrorFilter Or 8192UL) 'ensure that it is on unless filtered out entirely.

            ' XOR flips every bit set in LimitErrorsNoneRef, inverting those positions relative to
            ' the boxes.
            .ACI_SetLimitsErrorFilter(.ACI_LimitsErrorFilter Xor CULng(.LimitErrorsNoneRef))

            .ACI_SetLimitUserErrorsFilter(.ACI_LimitsErrorFilter)
        End With

    End Sub
End Class
