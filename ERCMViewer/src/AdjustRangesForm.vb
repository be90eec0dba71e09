' Shows and edits the suction pressure, discharge pressure and speed ranges of the plot in a grid,
' beside the absolute limits those ranges must stay within. On load the limits come from
' PlotHelpers and the current range comes from the three MainForm range controls, with pressures
' converted from psiG into the display unit. Reset only refills the grid, so nothing reaches the
' kernel until Update converts the edited cells back to psiG and passes each value that fits its
' limits to the kernel. The key handlers let the user clear range cells and limit typing to digits
' and one decimal separator.
Imports UnitConversion
Imports System.Threading

''' <summary>
''' Grid rows are Suction, Discharge and Speed. Columns 1 and 2 hold the absolute limits and columns
''' 3 and 4 hold the user range. Pressures are kept in psiG and shown in PlotHelpers.PressureUnit.
''' </summary>
Public Class AdjustRangesForm

  Private Sub frmAdjRanges_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    Dim i As Integer
    Dim value As Single
    Dim unitConv As UnitConvert

    unitConv = New UnitConvert
    ' Atmospheric pressure is taken from the kernel before any conversion, so each Convert call in
    ' this form uses the kernel's own value.
    unitConv.AtmPressure = PlotHelpers.Kernel.AtmPress

    lblPressUnits.Text = PlotHelpers.PressureUnit

    With Grid
      .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.TopLeft

      ' Three rows are added, one each for suction, discharge and speed, so the fixed row indexes
      ' 0 to 2 used throughout the form refer to those rows.
      .Rows.Add(3)
      .Item(0, 0).Value = "Suction:"
      .Item(0, 1).Value = "Discharge:"
      .Item(0, 2).Value = "Speed:"

      ' The pressure limits are kept in psiG and the speed limits in RPM.
      value = unitConv.Convert(PlotHelpers.MinSuctionPressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(1, 0).Value = value

      value = unitConv.Convert(PlotHelpers.MinDischargePressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(1, 1).Value = value

      .Item(1, 2).Value = PlotHelpers.MinUnitSpeed


      value = unitConv.Convert(PlotHelpers.MaxSuctionPressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(2, 0).Value = value

      value = unitConv.Convert(PlotHelpers.MaxDischargePressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(2, 1).Value = value

      .Item(2, 2).Value = PlotHelpers.MaxUnitSpeed


      ' The user range comes from the MainForm range controls, where it is also held in psiG;
      ' speed in row 2 is copied without conversion.
      value = unitConv.Convert(MainForm.ucOptCond0.Min, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(3, 0).Value = value

      value = unitConv.Convert(MainForm.ucOptCond1.Min, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(3, 1).Value = value

      .Item(3, 2).Value = MainForm.ucOptCond2.Min


      value = unitConv.Convert(MainForm.ucOptCond0.Max, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(4, 0).Value = value

      value = unitConv.Convert(MainForm.ucOptCond1.Max, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(4, 1).Value = value

      .Item(4, 2).Value = MainForm.ucOptCond2.Max

      'Adjust columns...
      .Columns(0).Width = CInt(.Width * 0.18)
      For i = 1 To .ColumnCount - 1
        .Columns(i).Width = CInt(.Width * 0.2)
      Next

    End With

  End Sub

  Private Sub cmdReset_Click(sender As System.Object, e As System.EventArgs) Handles cmdReset.Click
    Dim value As Single

    Dim unitConv As New UnitConvert
    unitConv.AtmPressure = PlotHelpers.Kernel.AtmPress

    ' Only the grid changes here: the user range columns are refilled with the absolute limits,
    ' and the kernel keeps its old ranges until Update is clicked.
    With Grid
      'Set min/max values to absolutes because we can measure pressure to full vacuum.....
      value = unitConv.Convert(PlotHelpers.MinSuctionPressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(1, 0).Value = value

      value = unitConv.Convert(PlotHelpers.MinDischargePressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(1, 1).Value = value

      .Item(1, 2).Value = PlotHelpers.MinUnitSpeed


      value = unitConv.Convert(PlotHelpers.MaxSuctionPressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(2, 0).Value = value

      value = unitConv.Convert(PlotHelpers.MaxDischargePressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(2, 1).Value = value

      .Item(2, 2).Value = PlotHelpers.MaxUnitSpeed


      value = unitConv.Convert(PlotHelpers.MinSuctionPressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(3, 0).Value = value

      value = unitConv.Convert(PlotHelpers.MinDischargePressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(3, 1).Value = value

      .Item(3, 2).Value = PlotHelpers.MinUnitSpeed


      value = unitConv.Convert(PlotHelpers.MaxSuctionPressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(4, 0).Value = value

      value = unitConv.Convert(PlotHelpers.MaxDischargePressure, UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit)
      .Item(4, 1).Value = value

      .Item(4, 2).Value = PlotHelpers.MaxUnitSpeed

    End With

  End Sub

  Private Sub cmdUpdate_Click(sender As System.Object, e As System.EventArgs) Handles cmdUpdate.Click
    Dim value As Single

    Dim unitConv As New UnitConvert
    unitConv.AtmPressure = PlotHelpers.Kernel.AtmPress

    With Grid
      ' Each cell is converted from the display unit back to psiG before it is compared, because
      ' the limits are held in psiG; a value outside its limits is skipped without a message and
      ' the kernel keeps its old value.
      value = unitConv.Convert(PlotHelpers.ParseFloatOrZero(.Item(3, 0).Value), UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG")
      If value >= PlotHelpers.MinSuctionPressure And value < PlotHelpers.MaxSuctionPressure Then
        ' Index 1 sets the lower end of a range and index 2 the upper end in each ACI_SetRanges
        ' call.
        PlotHelpers.Kernel.ACI_SetRangesSuctPressG(1, value)
      End If

      value = unitConv.Convert(PlotHelpers.ParseFloatOrZero(.Item(3, 1).Value), UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG")
      If value >= PlotHelpers.MinDischargePressure And value < PlotHelpers.MaxDischargePressure Then
        PlotHelpers.Kernel.ACI_SetRangesDischPressG(1, value)
      End If

      value = PlotHelpers.ParseFloatOrZero(.Item(3, 2).Value)
      If value >= PlotHelpers.MinUnitSpeed And value < PlotHelpers.MaxUnitSpeed Then
        PlotHelpers.Kernel.ACI_SetRangesSpeed(1, value)
      End If

      value = unitConv.Convert(PlotHelpers.ParseFloatOrZero(.Item(4, 0).Value), UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG")
      If value > PlotHelpers.MinSuctionPressure And value <= PlotHelpers.MaxSuctionPressure Then
        PlotHelpers.Kernel.ACI_SetRangesSuctPressG(2, value)
      End If

      value = unitConv.Convert(PlotHelpers.ParseFloatOrZero(.Item(4, 1).Value), UnitTypeEnum.TypePressure, PlotHelpers.PressureUnit, "psiG")
      If value > PlotHelpers.MinDischargePressure And value <= PlotHelpers.MaxDischargePressure Then
        PlotHelpers.Kernel.ACI_SetRangesDischPressG(2, value)
      End If

      value = PlotHelpers.ParseFloatOrZero(.Item(4, 2).Value)
      If value > PlotHelpers.MinUnitSpeed And value <= PlotHelpers.MaxUnitSpeed Then
        PlotHelpers.Kernel.ACI_SetRangesSpeed(2, value)
      End If

    End With

    ' The form closes once all six cells are checked, including when some of them were rejected.
    Me.Close()

  End Sub

  Private Sub Grid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
    Dim row As Integer
    Dim col As Integer

    If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
      With Grid
        For row = 0 To .RowCount - 1
          ' The loop starts at column 3, so Backspace or Delete clears only the user range cells
          ' and never the absolute limits in columns 1 and 2.
          For col = 3 To .ColumnCount - 1
            If .Item(col, row).Selected Then .Item(col, row).Value = ""
          Next
        Next
      End With
    End If

  End Sub

  Private Sub Grid_EditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid.EditingControlShowing
    'Add an event handler to validate text entry data...
    RemoveHandler DirectCast(e.Control, System.Windows.Forms.TextBox).KeyPress, AddressOf TextBox_KeyPress
    If TypeOf e.Control Is TextBox Then
      AddHandler DirectCast(e.Control, TextBox).KeyPress, AddressOf TextBox_KeyPress
    End If
  End Sub

  ''' <summary>
  ''' Setting KeyChar to Chr(0) suppresses the key. Every character other than a digit, the current
  ''' culture's decimal separator, backspace (8) or Esc (27) is suppressed, including a minus sign
  ''' and the Ctrl-C, Ctrl-V and Ctrl-X control characters.
  ''' </summary>
  Private Sub TextBox_KeyPress( ByVal sender As Object,ByVal e As KeyPressEventArgs ) 
    Dim editBox as DataGridViewTextBoxEditingControl = sender
    'Ctrl-C=3 Ctrl-V=22 Ctrl-X=24 BackSpace=8 Esc=27
    'Allow only Backspace, Esc., 0-9 and decimal point.

    If e.KeyChar <> Chr( 8 ) AndAlso e.KeyChar <> Chr( 27 ) Then
      Select Case e.KeyChar
          Case "0"c To "9"c
          'Do nothing
          Case CChar( Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator ) 
          'Test for existing decimal
          If editBox.SelectionLength >= Len( editBox.Text ) Then 
            editBox.Text = ""
          End If

          If editBox.SelectionLength > 0 Then
            ' A second decimal separator is suppressed whenever the text already contains one.
            If InStr( editBox.Text, Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator ) Then
              e.KeyChar = Chr( 0 ) 'Kill
            End If
          Else
            If InStr( editBox.Text, Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator ) Then
              e.KeyChar = Chr( 0 ) 'Kill
            End If
          End If

        Case Else
          e.KeyChar = Chr( 0 ) 'Kill
      End Select
    End If  
  End Sub

End Class
