Partial Class ConversionForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbLoadStep1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbLoadStep2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ucSpeed1 As UnitConversion.UnitConvert
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ucSpeed2 As UnitConversion.UnitConvert
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ucSpeed3 As UnitConversion.UnitConvert
    Friend WithEvents DischargePressureStep As UnitConversion.UnitConvert
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DischargePressureMax As UnitConversion.UnitConvert
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DischargePressureMin As UnitConversion.UnitConvert
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SuctionPressureStep As UnitConversion.UnitConvert
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SuctionPressureMax As UnitConversion.UnitConvert
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents SuctionPressureMin As UnitConversion.UnitConvert
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Stage1TempStep As UnitConversion.UnitConvert
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Stage1TempMax As UnitConversion.UnitConvert
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Stage1TempMin As UnitConversion.UnitConvert
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ucTs2_3 As UnitConversion.UnitConvert
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ucTs2_2 As UnitConversion.UnitConvert
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
