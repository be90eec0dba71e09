' Stands in for UnitConversion (UnitConvert user control and UnitTypeEnum): a number box with a unit selector and
' an optional slider; ReturnValue is held in ReturnUnit and shown in DisplayUnit. Convert is a table converter.
Namespace UnitConversion

    Public Enum UnitTypeEnum
        TypeAbsPressure
        TypeDistance
        TypeFlowRate
        TypeForce
        TypeFuelRate
        TypeMass
        TypePercent
        TypePistonRate
        TypePower
        TypePressure
        TypeSpeed
        TypeStroke
        TypeTemperature
    End Enum

    Public Class UnitConvert
        Inherits UserControl

        Public Event EnterKeyPressed(sender As Object)
        Public Event TextAltered(sender As Object)
        Public Event UnitsChanged(sender As Object)
        Public Event SliderbarAdjusted(sender As Object)

        Private ReadOnly txtValue As New TextBox
        Private ReadOnly cboUnits As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
        Private ReadOnly sldValue As New HScrollBar
        Private ReadOnly tipValue As New ToolTip
        Private _returnValue As Single
        Private _displayUnit As String = ""
        Private _returnUnit As String = ""
        Private _type As UnitTypeEnum = UnitTypeEnum.TypePressure
        Private _format As String = "0.00"
        Private _updating As Boolean

        Public Property AtmPressure As Single = 14.696F
        Public Property BasePressurePSIA As Single = 14.696F
        Public Property BaseTemperatureR As Single = 519.67F
        Public Property BaseZ As Single = 1.0F
        Public Property SpecificGravity As Single
        Public Property MoleWeight As Single
        Public Property Density_g_cm3 As Single
        Public Property TurnsPerInch As Single = 1.0F
        Public Property Min As Single = -1.0E+30F
        Public Property Max As Single = 1.0E+30F
        Public Property AutoAdjustMinMax As Boolean
        Public Property SuppressMsgs As Boolean
        Public Property HideTooltipOnTextbox As Boolean
        Private _redraw As Boolean = True
        Public Property Redraw As Boolean
            Get
                Return _redraw
            End Get
            Set(value As Boolean)
                _redraw = value
                If value Then ShowValue()
            End Set
        End Property
        Public Property LockedUnitBackColor As Color = SystemColors.Control

        Public Sub New()
            sldValue.Minimum = 0
            sldValue.Maximum = 100
            Controls.AddRange({txtValue, cboUnits, sldValue})
            ShowValue() ' as the control, the box shows a number from the start (a TextAltered handler may read another's)
            AddHandler txtValue.TextChanged, Sub() RaiseEvent TextAltered(Me)
            AddHandler txtValue.KeyDown, AddressOf txtValue_KeyDown
            AddHandler txtValue.Leave, Sub() CommitText()
            AddHandler cboUnits.SelectedIndexChanged, Sub()
                                                          If _updating Then Return
                                                          If _lockUnits Then SelectUnit() Else DisplayUnit = cboUnits.Text
                                                      End Sub
            AddHandler sldValue.Scroll, AddressOf sldValue_Scroll
            AddHandler txtValue.MouseEnter, Sub() If Not HideTooltipOnTextbox Then tipValue.SetToolTip(txtValue, Format(_returnValue, _format) & " " & _returnUnit)
            FillUnits()
        End Sub

#Region "Value and units"
        Public Property ReturnValue As Single
            Get
                Return _returnValue
            End Get
            Set(value As Single)
                _returnValue = value
                ShowValue()
            End Set
        End Property

        Public Property DisplayValue As Single
            Get
                Return Convert(_returnValue, _type, _returnUnit, _displayUnit)
            End Get
            Set(value As Single)
                ReturnValue = Convert(value, _type, _displayUnit, _returnUnit)
            End Set
        End Property

        Public Property ActualText As String
            Get
                Return txtValue.Text
            End Get
            Set(value As String)
                If IsNumeric(value) Then
                    DisplayValue = CSng(value)
                Else
                    SetText(value)
                End If
            End Set
        End Property

        Public Property ReturnUnit As String
            Get
                Return _returnUnit
            End Get
            Set(value As String)
                _returnUnit = If(value, "")
                ShowValue()
            End Set
        End Property

        Public Property DisplayUnit As String
            Get
                Return _displayUnit
            End Get
            Set(value As String)
                value = If(value, "")
                Dim same = String.Equals(_displayUnit, value, StringComparison.OrdinalIgnoreCase)
                Dim changed = _displayUnit <> "" AndAlso Not same
                _displayUnit = value
                SelectUnit()
                If Not same Then ShowValue() ' the unit it has already leaves the text (such as an "N/A") alone
                If changed Then RaiseEvent UnitsChanged(Me)
            End Set
        End Property

        Public Property DisplayUnitType As UnitTypeEnum
            Get
                Return _type
            End Get
            Set(value As UnitTypeEnum)
                _type = value
                FillUnits()
                ShowValue()
            End Set
        End Property

        Public Property FormatNumber As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = If(String.IsNullOrEmpty(value), "0.00", value)
                ShowValue()
            End Set
        End Property

        Public Sub QuickSet(value As Single, type As UnitTypeEnum, displayUnit As String, returnUnit As String, format As String, unitsBackColor As Color)
            _type = type
            _returnUnit = returnUnit
            _format = format
            FillUnits()
            Me.DisplayUnit = displayUnit
            Me.UnitsBackColor = unitsBackColor
            ReturnValue = value
        End Sub

        Private Sub ShowValue()
            If Not _redraw Then Return
            SetText(Format(DisplayValue, _format))
            If Max > Min AndAlso Max < 1.0E+29F AndAlso Min > -1.0E+29F Then
                Dim pos = CInt(sldValue.Minimum + (_returnValue - Min) / (Max - Min) * (SliderTop() - sldValue.Minimum))
                _updating = True
                sldValue.Value = Math.Max(sldValue.Minimum, Math.Min(SliderTop(), pos))
                _updating = False
            End If
        End Sub

        Private Sub SetText(text As String)
            _updating = True
            txtValue.Text = text
            _updating = False
        End Sub

        Private Sub CommitText()
            If txtValue.ReadOnly Then Return
            If Not IsNumeric(txtValue.Text) Then
                If txtValue.Text <> "N/A" Then ShowValue()
                Return
            End If
            Dim v = Convert(CSng(txtValue.Text), _type, _displayUnit, _returnUnit)
            If v < Min OrElse v > Max Then
                If AutoAdjustMinMax Then
                    Min = Math.Min(Min, v)
                    Max = Math.Max(Max, v)
                Else
                    If Not SuppressMsgs Then MessageBox.Show("The value must lie between " & Format(Convert(Min, _type, _returnUnit, _displayUnit), _format) &
                        " and " & Format(Convert(Max, _type, _returnUnit, _displayUnit), _format) & " " & _displayUnit & ".", "Value out of range")
                    v = Math.Max(Min, Math.Min(Max, v))
                End If
            End If
            ReturnValue = v
        End Sub

        Private Sub txtValue_KeyDown(sender As Object, e As KeyEventArgs)
            If e.KeyCode <> Keys.Enter Then Return
            e.SuppressKeyPress = True
            CommitText()
            RaiseEvent EnterKeyPressed(Me)
        End Sub

        Private Function SliderTop() As Integer
            Return sldValue.Maximum - sldValue.LargeChange + 1
        End Function

        Private Sub sldValue_Scroll(sender As Object, e As ScrollEventArgs)
            If _updating OrElse SliderTop() <= sldValue.Minimum Then Return
            ReturnValue = Min + (Max - Min) * (e.NewValue - sldValue.Minimum) / (SliderTop() - sldValue.Minimum)
            RaiseEvent SliderbarAdjusted(Me)
        End Sub

        Private Sub FillUnits()
            _updating = True
            cboUnits.Items.Clear()
            cboUnits.Items.AddRange(UnitTable(_type).Select(Function(u) u.Names(0)).ToArray())
            _updating = False
            SelectUnit()
        End Sub

        Private Sub SelectUnit()
            Dim u = FindUnit(_type, _displayUnit)
            _updating = True
            If u IsNot Nothing Then
                cboUnits.SelectedIndex = Array.IndexOf(UnitTable(_type), u)
            ElseIf _displayUnit <> "" Then
                cboUnits.Items.Add(_displayUnit)
                cboUnits.SelectedIndex = cboUnits.Items.Count - 1
            End If
            _updating = False
        End Sub
#End Region

#Region "Appearance"
        Public Property LockText As Boolean
            Get
                Return txtValue.ReadOnly
            End Get
            Set(value As Boolean)
                txtValue.ReadOnly = value
            End Set
        End Property

        Private _lockUnits As Boolean
        Public Property LockUnits As Boolean
            Get
                Return _lockUnits
            End Get
            Set(value As Boolean)
                _lockUnits = value
                cboUnits.BackColor = If(value, LockedUnitBackColor, UnitsBackColor)
            End Set
        End Property

        Private _unitsBackColor As Color = SystemColors.Window
        Public Property UnitsBackColor As Color
            Get
                Return _unitsBackColor
            End Get
            Set(value As Color)
                _unitsBackColor = value
                If Not _lockUnits Then cboUnits.BackColor = value
            End Set
        End Property

        Public Property UnitsForeColor As Color
            Get
                Return cboUnits.ForeColor
            End Get
            Set(value As Color)
                cboUnits.ForeColor = value
            End Set
        End Property

        Public Property TextBackColor As Color
            Get
                Return txtValue.BackColor
            End Get
            Set(value As Color)
                txtValue.BackColor = value
            End Set
        End Property

        Public Property TextForeColor As Color
            Get
                Return txtValue.ForeColor
            End Get
            Set(value As Color)
                txtValue.ForeColor = value
            End Set
        End Property

        Public Property TextBoxBorderStyle As BorderStyle
            Get
                Return txtValue.BorderStyle
            End Get
            Set(value As BorderStyle)
                txtValue.BorderStyle = value
            End Set
        End Property

        Public Property ControlFont As Font
            Get
                Return txtValue.Font
            End Get
            Set(value As Font)
                txtValue.Font = value
                cboUnits.Font = value
                PerformLayout()
            End Set
        End Property

        Public Property TextBoxWidth As Long = 65
        Public Property HideSlider As Boolean = True
        Public Property HideRightSide As Boolean
        Public Property ShowOnlyUnits As Boolean

        Public Property ScrollBarMin As Short
            Get
                Return CShort(sldValue.Minimum)
            End Get
            Set(value As Short)
                sldValue.Minimum = value
            End Set
        End Property

        Public Property ScrollBarMax As Short
            Get
                Return CShort(sldValue.Maximum)
            End Get
            Set(value As Short)
                sldValue.Maximum = value
            End Set
        End Property

        Public Property ScrollBarSmallChange As Short
            Get
                Return CShort(sldValue.SmallChange)
            End Get
            Set(value As Short)
                sldValue.SmallChange = value
            End Set
        End Property

        Public Property ScrollBarLargeChange As Short
            Get
                Return CShort(sldValue.LargeChange)
            End Get
            Set(value As Short)
                sldValue.LargeChange = value
            End Set
        End Property

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim rowH = Math.Max(txtValue.PreferredHeight, cboUnits.PreferredHeight)
            txtValue.Visible = Not ShowOnlyUnits
            cboUnits.Visible = ShowOnlyUnits OrElse Not HideRightSide
            sldValue.Visible = Not (HideSlider OrElse ShowOnlyUnits)
            Dim tw = If(ShowOnlyUnits, 0, If(cboUnits.Visible, CInt(Math.Min(TextBoxWidth, Width)), Width))
            txtValue.SetBounds(0, 0, tw, rowH)
            cboUnits.SetBounds(tw, 0, Math.Max(0, Width - tw), rowH)
            sldValue.SetBounds(0, rowH, Width, Math.Max(0, Math.Min(17, Height - rowH)))
        End Sub
#End Region

#Region "Conversion"
        Private Class Unit
            Public Names As String()
            Public Factor As Double
            Public Offset As Double
            Public Kind As Char
            Public Sub New(names As String, factor As Double, Optional offset As Double = 0, Optional kind As Char = " "c)
                Me.Names = names.Split("|"c)
                Me.Factor = factor
                Me.Offset = offset
                Me.Kind = kind
            End Sub
        End Class

        ' Kind: g = gauge, a = absolute (pressure); s = standard volume, m = mass (flow); p = percent, t = turns (stroke).
        Private Shared ReadOnly Pressures As Unit() = {
            New Unit("psiG|psig", 1, kind:="g"c), New Unit("barG|barg", 14.503774, kind:="g"c), New Unit("kPaG|kpag", 0.14503774, kind:="g"c),
            New Unit("psiA|psia", 1, kind:="a"c), New Unit("barA|bara", 14.503774, kind:="a"c), New Unit("kPaA|kpaa", 0.14503774, kind:="a"c),
            New Unit("psi", 1), New Unit("bar", 14.503774), New Unit("kPa|kpa", 0.14503774)}

        Private Shared ReadOnly UnitTable As New Dictionary(Of UnitTypeEnum, Unit()) From {
            {UnitTypeEnum.TypePressure, Pressures},
            {UnitTypeEnum.TypeAbsPressure, Pressures.Skip(3).ToArray()},
            {UnitTypeEnum.TypeTemperature, {New Unit("° F|deg F|degF|F|°F", 1), New Unit("° C|deg C|degC|C|°C", 1.8, 32),
                New Unit("deg R|R|° R|degR", 1, -459.67), New Unit("K|deg K", 1.8, -459.67)}},
            {UnitTypeEnum.TypeFlowRate, {New Unit("MMscfd", 1, kind:="s"c), New Unit("Mscfd", 0.001, kind:="s"c), New Unit("Mscf/hr", 0.024, kind:="s"c),
                New Unit("ft³/hr|scf/hr|ft3/hr", 0.000024, kind:="s"c), New Unit("ft³/min|scfm|ft3/min", 0.00144, kind:="s"c),
                New Unit("MMscmd", 35.314667, kind:="s"c), New Unit("Mscmd", 0.035314667, kind:="s"c), New Unit("Km³/hr|Km3/hr", 0.84755201, kind:="s"c),
                New Unit("m³/hr|m3/hr", 0.00084755201, kind:="s"c), New Unit("m³/min|m3/min", 0.050853121, kind:="s"c),
                New Unit("lb/hr|lbm/hr", 1, kind:="m"c), New Unit("kg/hr", 2.2046226, kind:="m"c)}},
            {UnitTypeEnum.TypePower, {New Unit("HP|hp|bhp", 1), New Unit("kW|KW", 1.3410221)}},
            {UnitTypeEnum.TypeForce, {New Unit("lbf", 1), New Unit("kg|kgf", 2.2046226), New Unit("kN", 224.80894), New Unit("N", 0.22480894)}},
            {UnitTypeEnum.TypeDistance, {New Unit("in", 1), New Unit("mm", 1 / 25.4), New Unit("cm", 1 / 2.54), New Unit("ft", 12), New Unit("m", 39.370079)}},
            {UnitTypeEnum.TypeMass, {New Unit("lb|lbm", 1), New Unit("kg|Kg", 2.2046226)}},
            {UnitTypeEnum.TypePistonRate, {New Unit("ft/min", 1), New Unit("m/min", 3.2808399), New Unit("m/s", 196.85039)}},
            {UnitTypeEnum.TypeFuelRate, {New Unit("scf/hr", 1), New Unit("scm/hr", 35.314667)}},
            {UnitTypeEnum.TypeSpeed, {New Unit("rpm|RPM", 1)}},
            {UnitTypeEnum.TypePercent, {New Unit("%", 1)}},
            {UnitTypeEnum.TypeStroke, {New Unit("%", 1, kind:="p"c), New Unit("in", 1), New Unit("mm", 1 / 25.4), New Unit("turns", 1, kind:="t"c)}}}

        Private Shared Function FindUnit(type As UnitTypeEnum, name As String) As Unit
            If name Is Nothing Then Return Nothing
            Dim units = UnitTable(type)
            Return If(units.FirstOrDefault(Function(u) u.Names.Contains(name.Trim())),
                      units.FirstOrDefault(Function(u) u.Names.Any(Function(n) String.Equals(n, name.Trim(), StringComparison.OrdinalIgnoreCase))))
        End Function

        ''' Converts value of the given type from one unit to another; an unknown unit leaves the value as it is.
        Public Function Convert(value As Single, type As UnitTypeEnum, fromUnit As String, toUnit As String) As Single
            Dim f = FindUnit(type, fromUnit), t = FindUnit(type, toUnit)
            If f Is Nothing OrElse t Is Nothing OrElse f Is t Then Return value
            Return CSng(FromBase(ToBase(value, f, type), t, type))
        End Function

        Private Function ToBase(v As Double, u As Unit, type As UnitTypeEnum) As Double
            v = v * u.Factor + u.Offset
            Select Case u.Kind
                Case "a"c : If type = UnitTypeEnum.TypePressure Then v -= AtmPressure
                Case "g"c : If type = UnitTypeEnum.TypeAbsPressure Then v += AtmPressure
                Case "m"c : v *= StdFt3PerLb() * 24 / 1000000.0
                Case "p"c : v *= FullTravelInches() / 100
                Case "t"c : v /= If(TurnsPerInch = 0, 1, TurnsPerInch)
            End Select
            Return v
        End Function

        Private Function FromBase(v As Double, u As Unit, type As UnitTypeEnum) As Double
            Select Case u.Kind
                Case "a"c : If type = UnitTypeEnum.TypePressure Then v += AtmPressure
                Case "g"c : If type = UnitTypeEnum.TypeAbsPressure Then v -= AtmPressure
                Case "m"c : v /= StdFt3PerLb() * 24 / 1000000.0
                Case "p"c : v /= FullTravelInches() / 100
                Case "t"c : v *= If(TurnsPerInch = 0, 1, TurnsPerInch)
            End Select
            Return (v - u.Offset) / u.Factor
        End Function

        ' Gas volume at base conditions per pound: Z R T / (P MW), R = 10.7316 psia ft³/(lbmol °R).
        Private Function StdFt3PerLb() As Double
            Dim mw = If(MoleWeight > 0, MoleWeight, 28.9625 * If(SpecificGravity > 0, SpecificGravity, 1))
            Return If(BaseZ > 0, BaseZ, 1) * 10.7316 * BaseTemperatureR / (BasePressurePSIA * mw)
        End Function

        ' A stroke in percent is a share of the device's full travel, which is Max when the control returns a length.
        Private Function FullTravelInches() As Double
            Dim r = FindUnit(UnitTypeEnum.TypeStroke, _returnUnit)
            If r Is Nothing OrElse r.Kind = "p"c OrElse Max <= 0 OrElse Max > 1.0E+29F Then Return 1
            Return ToBase(Max, r, UnitTypeEnum.TypeStroke)
        End Function
#End Region

    End Class

End Namespace
