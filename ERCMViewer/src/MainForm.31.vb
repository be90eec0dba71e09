' Exports the loaded compressor model to an XML file and gates opening of the load-step case
' report dialog. The export click gets a target path from SaveFileDialog1, opens a UTF-8
' XmlTextWriter and passes it to WriteUnitsDocument. WriteUnitsDocument coerces the shared
' PlotHelpers unit strings to a fixed set, writes a Compressor root with Units, Unit_Data,
' Throw_Data, LS_Data and Gas_Data children, then restores the original unit strings. The writer
' helpers read values from PlotHelpers.Kernel, convert them from inches, lb, lbf, psi, deg R or HP
' into the selected units through UnitConvert, and write them as attributes.
Imports System.IO
Imports System.Xml
Imports UnitConversion
Imports ACI_Message_Box
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub ExportXmlClick(sender As Object, e As EventArgs) Handles mnuXMLWindrock.Click
        Dim myMsgBox As New ACIMsgBox
        Dim SaveXMLFile As XmlTextWriter, myAnswer As DialogResult, XMLFileName As String
        ' The current file's name without its extension becomes the suggested name, so "Site.dat"
        ' is offered as "Site".
        XMLFileName = System.IO.Path.GetFileNameWithoutExtension(PlotHelpers.CurrentFileName)
        SaveFileDialog1.Filter = "XML File (*.xml)|*.xml"
        SaveFileDialog1.FileName = XMLFileName
        myAnswer = SaveFileDialog1.ShowDialog()
        ' Cancel returns before any file is created; any other result takes the path the user
        ' chose.
        If myAnswer = Windows.Forms.DialogResult.Cancel Then
            Return
        Else
            XMLFileName = SaveFileDialog1.FileName
        End If

        SaveXMLFile = New XmlTextWriter(XMLFileName, System.Text.Encoding.UTF8)

        WriteUnitsDocument(SaveXMLFile)
        ' Close flushes the writer and releases the file, so the success message appears only
        ' after the whole document has been written.
        SaveXMLFile.Close()

        myMsgBox.Display("XML file created successfully.", MsgBoxStyle.OkOnly, "Contoso eRCM Viewer", "", "Ok", "", Nothing, Nothing)
    End Sub

    Private Sub ShowLoadStepSelection(sender As Object, e As EventArgs) Handles mnuPointReportCases.Click
        ' Clicks are ignored while _isLoading is True.
        If _isLoading = True Then
            Return
        End If

        ' The case report form opens only when manual load-step selection is checked; otherwise a
        ' message is shown and nothing else happens.
        If mnuLSSelectionManual.Checked = False Then
            Dim myMsgBox As New ACIMsgBox
            myMsgBox.Display("Load Step Selection must be set to 'Manual'", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
            Exit Sub
        End If
        Dim myPointReportCases As New CaseReportForm
        myPointReportCases.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Builds the whole document in a fixed order: units are normalized first, because every helper
    ''' below reads PlotHelpers unit strings to choose its conversion target.
    ''' </summary>
    Private Sub WriteUnitsDocument(ByRef CompressorReportsXML As XmlTextWriter)
        Dim I As Integer
        ' These copies let the end of the method put back the shared PlotHelpers values, which the
        ' normalization below overwrites and the rest of the form reads.
        Dim SavedPressUnit As String = PlotHelpers.PressureUnit
        Dim SavedTempUnit As String = PlotHelpers.TemperatureLabel
        Dim SavedPowerUnit As String = PlotHelpers.PowerUnit
        Dim SavedForceUnit As String = PlotHelpers.ForceUnit
        Dim SavedLengthUnit As String = PlotHelpers.LengthUnit
        'Make sure all units are valid strings
        Select Case PlotHelpers.PressureUnit.ToUpper
            ' Accepted units match case-insensitively and are kept unchanged; anything else, such
            ' as "bar", becomes "psiG".
            Case "PSIG", "BARG", "KPAG"
            Case Else
                PlotHelpers.PressureUnit = "psiG"
        End Select

        Select Case PlotHelpers.TemperatureLabel.ToUpper
            ' Only the labels with a degree sign and a space are accepted, and they are cut to
            ' their last character, so "° C" becomes "C"; any other label becomes "F".
            Case "° F", "° C"
                PlotHelpers.TemperatureLabel = Strings.Right(PlotHelpers.TemperatureLabel, 1)
            Case Else
                PlotHelpers.TemperatureLabel = "F"
        End Select

        Select Case PlotHelpers.PowerUnit.ToUpper
            ' Unrecognized power units fall back to HP, force units to lbf, and length units to
            ' in.
            Case "HP", "KW"
            Case Else
                PlotHelpers.PowerUnit = "HP"
        End Select

        Select Case PlotHelpers.ForceUnit.ToUpper
            Case "LBF", "KG"
            Case Else
                PlotHelpers.ForceUnit = "lbf"
        End Select

        Select Case PlotHelpers.LengthUnit.ToUpper
            Case "IN", "CM", "MM"
            Case Else
                PlotHelpers.LengthUnit = "in"
        End Select

        With CompressorReportsXML
            Dim MassUnits As String
            .WriteStartDocument()

            .WriteStartElement("Compressor")
            '<Units></Units>
            If PlotHelpers.ForceUnit.ToUpper = "LBF" Then
                ' The mass unit follows the force unit: lbf gives lbm, and anything else gives kg.
                MassUnits = "lbm"
            Else
                MassUnits = "kg"
            End If
            CompressorReportsXML.WriteStartElement("Units")
            CompressorReportsXML.WriteAttributeString("Pressure", PlotHelpers.PressureUnit)
            CompressorReportsXML.WriteAttributeString("Temperature", PlotHelpers.TemperatureLabel)
            CompressorReportsXML.WriteAttributeString("Power", PlotHelpers.PowerUnit)
            CompressorReportsXML.WriteAttributeString("Mass", MassUnits)
            CompressorReportsXML.WriteAttributeString("Force", PlotHelpers.ForceUnit)
            CompressorReportsXML.WriteAttributeString("Length", PlotHelpers.LengthUnit)
            CompressorReportsXML.WriteEndElement()

            ' Unit_Data comes first, then one Throw_Data element for each throw and one LS_Data
            ' element for each load step, both numbered from 1, and Gas_Data last. Counts of zero
            ' produce no elements.
            Call WriteUnitData(CompressorReportsXML) 'Create Unit Data.

            'Throw Data
            For I = 1 To PlotHelpers.Kernel.NumberOfThrows
                Call WriteThrowData(CompressorReportsXML, I) 'Write the Throw Data
            Next

            'LS Data
            For I = 1 To PlotHelpers.Kernel.NumberOfLoadSteps
                Call WriteLoadStepData(CompressorReportsXML, I)
            Next

            'Gas Data
            Call WriteGasData(CompressorReportsXML) 'Create Gas Data.

            '</Compressor>
            .WriteEndElement()
        End With

        ' The original strings are restored only after the document is written, so the coerced
        ' units never outlive the export.
        PlotHelpers.PressureUnit = SavedPressUnit
        PlotHelpers.TemperatureLabel = SavedTempUnit
        PlotHelpers.PowerUnit = SavedPowerUnit
        PlotHelpers.ForceUnit = SavedForceUnit
        PlotHelpers.LengthUnit = SavedLengthUnit

    End Sub

    ''' <summary>
    ''' Writes one LS_Data element whose attributes hold each cylinder's effective clearance for
    ''' this load step. Cylinders are visited from the highest number down, and LS_NUM comes last.
    ''' </summary>
    Private Sub WriteLoadStepData(ByRef CompressorReportsXML As XmlTextWriter, ByVal LS As Integer)
        Dim I As Integer
        CompressorReportsXML.WriteStartElement("LS_Data")

        With PlotHelpers.Kernel
            For I = .NumberOfCylinders To 1 Step -1
                ' Clearance fractions are scaled to percent with two decimals, so 0.125 is written
                ' as "12.50".
                CompressorReportsXML.WriteAttributeString("CE" & I & "_ClrPerc", Format(.ACI_LoadStepCylinderCEEffClr(LS, I) * 100, "######0.00"))
                CompressorReportsXML.WriteAttributeString("HE" & I & "_ClrPerc", Format(.ACI_LoadStepCylinderHEEffClr(LS, I) * 100, "######0.00"))
            Next

            CompressorReportsXML.WriteAttributeString("LS_NUM", LS)
        End With
        CompressorReportsXML.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes one Throw_Data element with masses, rod-load limits, dimensions, pressures and stages
    ''' for the throw. Values are converted from lb, lbf, in and psiG into the current PlotHelpers
    ''' units.
    ''' </summary>
    Private Sub WriteThrowData(ByRef CompressorReportsXML As XmlTextWriter, ByVal [Throw] As Integer)
        Dim convert As New UnitConvert
        Dim CE_CylinderNum As Integer
        Dim HE_CylinderNum As Integer
        Dim MassUnits As String

        If PlotHelpers.ForceUnit.ToUpper = "LBF" Then
            MassUnits = "lbm"
        Else
            MassUnits = "Kg"
        End If

        CompressorReportsXML.WriteStartElement("Throw_Data")
        With PlotHelpers.Kernel
            ' ThrowInfo entries 128 and 133 are used as the cylinder index for the HE and CE
            ' lookups below. A zero falls back to the throw number itself.
            HE_CylinderNum = .ThrowInfo([Throw], 128)
            CE_CylinderNum = .ThrowInfo([Throw], 133)
            If HE_CylinderNum = 0 Then HE_CylinderNum = [Throw]
            If CE_CylinderNum = 0 Then CE_CylinderNum = [Throw]

            'Set the Piston Mass and Cross Head Masses
            If .ThrowInfo([Throw], 22) = 0 And .ThrowInfo([Throw], 23) = 0 Then
                ' When ThrowInfo entries 22 and 23 are both zero, both masses are written as 0.
                CompressorReportsXML.WriteAttributeString("CrossHeadMass", Format(0, "#########0.0"))
                CompressorReportsXML.WriteAttributeString("PisRodMass", Format(0, "#########0.0"))
            ElseIf .ThrowInfo([Throw], 22) = .ThrowInfo([Throw], 23) Then
                ' When entries 22 and 23 are equal and nonzero, all of entry 23 is reported as
                ' crosshead mass and the piston/rod mass is 0.
                CompressorReportsXML.WriteAttributeString("CrossHeadMass", Format(convert.Convert(.ThrowInfo([Throw], 23), UnitTypeEnum.TypeMass, "lb", MassUnits), "#########0.0"))
                CompressorReportsXML.WriteAttributeString("PisRodMass", Format(0, "#########0.0"))
            ElseIf .ThrowInfo([Throw], 23) > .ThrowInfo([Throw], 22) Then
                ' When entry 23 exceeds entry 22, the difference is the crosshead mass and entry
                ' 22 is the piston/rod mass. For example, 50 and 20 give 30 and 20 lb before
                ' conversion.
                CompressorReportsXML.WriteAttributeString("CrossHeadMass", Format(convert.Convert(.ThrowInfo([Throw], 23) - .ThrowInfo([Throw], 22), UnitTypeEnum.TypeMass, "lb", MassUnits), "#########0.0"))
                CompressorReportsXML.WriteAttributeString("PisRodMass", Format(convert.Convert(.ThrowInfo([Throw], 22), UnitTypeEnum.TypeMass, "lb", MassUnits), "#########0.0"))
            Else
                ' When entry 22 is larger than entry 23, both masses are written as 0.
                CompressorReportsXML.WriteAttributeString("CrossHeadMass", Format(0, "#########0.0"))
                CompressorReportsXML.WriteAttributeString("PisRodMass", Format(0, "#########0.0"))
            End If
            If .ThrowInfo([Throw], 15) > 0 And .ThrowInfo([Throw], 16) > 0 Then
                CompressorReportsXML.WriteAttributeString("RLTensLimit", Format(convert.Convert(.ThrowInfo([Throw], 16), UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit), "#########0.0"))
                CompressorReportsXML.WriteAttributeString("RLCompLimit", Format(convert.Convert(.ThrowInfo([Throw], 15), UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit), "#########0.0"))
            Else
                ' Entries 16 and 11 are used only when entries 15 and 16 are not both positive.
                ' Otherwise entries 16 and 15 supply the tension and compression limits.
                CompressorReportsXML.WriteAttributeString("RLTensLimit", Format(convert.Convert(.ThrowInfo([Throw], 12), UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit), "#########0.0"))
                CompressorReportsXML.WriteAttributeString("RLCompLimit", Format(convert.Convert(.ThrowInfo([Throw], 11), UnitTypeEnum.TypeForce, "lbf", PlotHelpers.ForceUnit), "#########0.0"))
            End If


            ' Lengths are converted from inches and written with three decimals. Pressures are
            ' converted from psiG and written with one decimal.
            CompressorReportsXML.WriteAttributeString("HE_TailRodDiam", Format(convert.Convert(.HECylinderInfo(HE_CylinderNum, 19), UnitTypeEnum.TypeDistance, "in", PlotHelpers.LengthUnit), "#######0.000"))
            CompressorReportsXML.WriteAttributeString("CE_RodDiam", Format(convert.Convert(.CECylinderInfo(CE_CylinderNum, 19), UnitTypeEnum.TypeDistance, "in", PlotHelpers.LengthUnit), "#######0.000"))
            CompressorReportsXML.WriteAttributeString("LenConRod", Format(convert.Convert(.ConnRodLen, UnitTypeEnum.TypeDistance, "in", PlotHelpers.LengthUnit), "#######0.000"))
            CompressorReportsXML.WriteAttributeString("Stroke", Format(convert.Convert(.Stroke, UnitTypeEnum.TypeDistance, "in", PlotHelpers.LengthUnit), "#######0.000"))
            CompressorReportsXML.WriteAttributeString("CE_Bore", Format(convert.Convert(.CECylinderInfo(CE_CylinderNum, 18), UnitTypeEnum.TypeDistance, "in", PlotHelpers.LengthUnit), "#######0.000"))
            CompressorReportsXML.WriteAttributeString("HE_Bore", Format(convert.Convert(.HECylinderInfo(HE_CylinderNum, 18), UnitTypeEnum.TypeDistance, "in", PlotHelpers.LengthUnit), "#######0.000"))
            CompressorReportsXML.WriteAttributeString("CE_MWP", Format(convert.Convert(.CECylinderInfo(CE_CylinderNum, 24), UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#########0.0"))
            CompressorReportsXML.WriteAttributeString("HE_MWP", Format(convert.Convert(.HECylinderInfo(HE_CylinderNum, 24), UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#########0.0"))
            ' Stage numbers and CYL_NUM are written without conversion.
            CompressorReportsXML.WriteAttributeString("CE_Stage", .CECylinderInfo(CE_CylinderNum, 17))
            CompressorReportsXML.WriteAttributeString("HE_Stage", .HECylinderInfo(HE_CylinderNum, 17))
            CompressorReportsXML.WriteAttributeString("CYL_NUM", [Throw])
        End With
        CompressorReportsXML.WriteEndElement()
    End Sub

    ''' <summary>
    ''' Writes the single Unit_Data element of frame-wide settings. Base and atmospheric pressures
    ''' are written as absolute values in the unit family of the selected gauge unit.
    ''' </summary>
    Private Sub WriteUnitData(ByRef CompressorReportsXML As XmlTextWriter)
        Dim convert As New UnitConvert
        Dim I As Integer
        Dim OKFlag As Boolean
        Dim TempPressUnit As String

        CompressorReportsXML.WriteStartElement("Unit_Data")
        With PlotHelpers.Kernel
            ' The absolute unit follows the gauge unit's family, so "barG" gives "barA". Any unit
            ' without PSI or BAR gives "kpaA".
            If PlotHelpers.PressureUnit.ToUpper.Contains("PSI") Then
                TempPressUnit = "psiA"
            ElseIf PlotHelpers.PressureUnit.ToUpper.Contains("BAR") Then
                TempPressUnit = "barA"
            Else
                TempPressUnit = "kpaA"
            End If
            CompressorReportsXML.WriteAttributeString("RelHumidityPerc", .RelativeHumidity)
            ' Temperature is converted from deg R into the one-letter label set during
            ' normalization.
            CompressorReportsXML.WriteAttributeString("BaseTemp", Format(convert.Convert(.ACI_FrameBaseTempRForFlow, UnitTypeEnum.TypeTemperature, "deg R", PlotHelpers.TemperatureLabel), "########0.0"))
            CompressorReportsXML.WriteAttributeString("BasePressABS", Format(convert.Convert(.ACI_FrameBasePressAbsForFlow, UnitTypeEnum.TypeAbsPressure, "psiA", TempPressUnit), "########0.00"))
            CompressorReportsXML.WriteAttributeString("AtmPressABS", Format(convert.Convert(.AtmPress, UnitTypeEnum.TypeAbsPressure, "psiA", TempPressUnit), "########0.00"))
            ' Efficiency is scaled by 0.01, so 95 is written as 0.95.
            CompressorReportsXML.WriteAttributeString("MechEff", .MechanicalEfficiency * 0.01)
            OKFlag = True
            ' LubedYN is Y only if every non-omitted cylinder, from index -1 through
            ' NumberOfCylinders, has a factor of at least 1. The first factor below 1 forces N and
            ' ends the scan.
            For I = -1 To .NumberOfCylinders
                If .ACI_CylindersOmitted(I) = False Then
                    If .ACI_CylindersNonLunbeFactor(I) < 1 Then
                        OKFlag = False
                        Exit For
                    End If
                End If
            Next
            If OKFlag = True Then
                CompressorReportsXML.WriteAttributeString("LubedYN", "Y")
            Else
                CompressorReportsXML.WriteAttributeString("LubedYN", "N")
            End If
            ' OEMID values map to RLoadMethod codes. Values 0 and 2, and any value not listed,
            ' give 2.
            Select Case .OEMID
                Case 1
                    CompressorReportsXML.WriteAttributeString("RLoadMethod", 0)
                Case 0, 2
                    CompressorReportsXML.WriteAttributeString("RLoadMethod", 2)
                Case 3
                    CompressorReportsXML.WriteAttributeString("RLoadMethod", 3)
                Case 4, 6, 24, 30, 31
                    CompressorReportsXML.WriteAttributeString("RLoadMethod", 4)
                Case Else
                    CompressorReportsXML.WriteAttributeString("RLoadMethod", 2)  'Default value for rod load method.
            End Select
            ' Power values are converted from HP into the selected power unit.
            CompressorReportsXML.WriteAttributeString("AuxLoad", Format(convert.Convert(.Auxload, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#######0.0"))
            CompressorReportsXML.WriteAttributeString("RatedSpeed", .RatedSpeed)
            CompressorReportsXML.WriteAttributeString("RatedLoad", Format(convert.Convert(.RatedLoad, UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#######0.0"))
            CompressorReportsXML.WriteAttributeString("NumLoadSteps", .NumberOfLoadSteps)
            CompressorReportsXML.WriteAttributeString("NumThrows", .NumberOfThrows)
            CompressorReportsXML.WriteAttributeString("NumCyls", .NumberOfCylinders)
            ' Manuf is read from OEM_ID, which is a different member from the OEMID tested above.
            CompressorReportsXML.WriteAttributeString("Manuf", .OEM_ID)
        End With
        CompressorReportsXML.WriteEndElement()

    End Sub

    ''' <summary>
    ''' Writes one Gas_Data element. GetGasInfo(0) picks the component range: 2 scans indexes 21
    ''' down to 1, 1 scans 32 down to 1, and any other value writes only No_Analysis.
    ''' </summary>
    Private Sub WriteGasData(ByRef CompressorReportsXML As XmlTextWriter)
        Dim GasName As String = ""
        Dim GasPercent As Single

        CompressorReportsXML.WriteStartElement("Gas_Data")
        If PlotHelpers.Kernel.GetGasInfo(0) = 2 Then
            For I As Integer = 21 To 1 Step -1
                Call GetGasNameAndAmount(I, GasName, GasPercent)
                ' Only components with a positive percentage become attributes.
                If GasPercent > 0 Then
                    ' Spaces are replaced because XML attribute names cannot contain them, so "Gas
                    ' A" becomes "Gas_A".
                    GasName = GasName.Replace(" ", "_")
                    CompressorReportsXML.WriteAttributeString(GasName, GasPercent)
                End If
            Next
        ElseIf PlotHelpers.Kernel.GetGasInfo(0) = 1 Then
            For I As Integer = 32 To 1 Step -1
                Call GetGasNameAndAmount(I, GasName, GasPercent)
                If GasPercent > 0 Then
                    GasName = GasName.Replace(" ", "_")
                    CompressorReportsXML.WriteAttributeString(GasName, GasPercent)
                End If
            Next
        Else
            CompressorReportsXML.WriteAttributeString("No_Analysis", "n/a")
        End If

        CompressorReportsXML.WriteEndElement()
    End Sub
End Class
