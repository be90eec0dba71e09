' Fills an RTF report template with compressor data from PlotHelpers.Kernel and writes it to
' OutputFilePath. It also recomputes the load-step grid on the automation tab when the increment
' or load-change combos change or lose focus. RefreshViewer and GenerateReport share state through
' PlotHelpers and ToolTip1: RefreshViewer stores the current combo texts as tooltips on three
' labels, and GenerateReport later copies those tooltips into the report, so the report shows
' whatever the last refresh stored. The combo handlers refresh only when _isReportEnabled is set,
' _isSuppressed is clear and a file name is set. A menu handler opens the quick help window
' centred on the form.
Partial Public Class MainForm
    Inherits Form

#Region "Declarations"

#End Region


    ''' <summary>
    ''' Builds the report text in vBuffer, then converts it with RpnEngine and writes it to
    ''' OutputFilePath. Most tags are replaced one at a time, and each IndexOf search starts where
    ''' the previous hit was. A tag is therefore found only if it lies at or after the tag filled
    ''' before it in the same section. A miss returns -1, which Math.Max turns into a restart from
    ''' the beginning.
    ''' </summary>
    Private Sub GenerateReport()
        Dim z1 As New ACI_Message_Box.ACIMsgBox
        Dim sTemp As String
        Dim iPos As Integer
        Dim i As Integer
        Dim sSearchString As String

        ' Template slot 3 holds the report. When it is empty or only spaces, nothing is written
        ' and the cursor is left unchanged.
        If Trim(PlotHelpers.ReportTemplates(3)) = "" Then Exit Sub


        ' ******************** Fills in the 1st-3rd page *******************
        Me.Cursor = Cursors.WaitCursor
        '   *** RTF File-Info portion ***
        Dim vBuffer As String = PlotHelpers.ReportTemplates(3)
        ' Only the first 24 characters of the file name, without its folder, are shown, and a
        ' shorter name is kept whole. Replace changes every occurrence of this tag.
        vBuffer = vBuffer.Replace("[VIEWERFILE1]", Strings.Left(System.IO.Path.GetFileName(PlotHelpers.CurrentFileName), 24))
        ' Year, abbreviated month name and day, joined by dashes. The month name follows the
        ' current culture.
        vBuffer = vBuffer.Replace("[DATE1]", DateTime.Now.ToString("yyyy-MMM-dd"))

        With PlotHelpers.Kernel
            ' The search position starts at zero for the range section, so [PSMIN] may sit
            ' anywhere in the template.
            iPos = 0
            ' Stored in psiG and converted to PlotHelpers.PressureUnit. The format always gives at
            ' least one integer digit and two decimals, so 0.5 becomes "0.50".
            sTemp = Format(ucFlow.Convert(.RangeInfo(1, 1), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
            sSearchString = "[PSMIN]"
            iPos = vBuffer.IndexOf(sSearchString, iPos)
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            sTemp = Format(ucFlow.Convert(.RangeInfo(1, 2), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
            sSearchString = "[PSMAX]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            sTemp = Format(ucFlow.Convert(.RangeInfo(1, 3), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
            sSearchString = "[PDMIN]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            sTemp = Format(ucFlow.Convert(.RangeInfo(1, 4), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "#####0.00")
            sSearchString = "[PDMAX]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            ' RangeInfo columns 5 and 6 are printed as stored, with no unit conversion.
            sTemp = Format(.RangeInfo(1, 5), "#####0.00")
            sSearchString = "[SMIN]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            sTemp = Format(.RangeInfo(1, 6), "#####0.00")
            sSearchString = "[SMAX]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            ' Columns 7 and 8 are scaled by 100 before formatting, so a stored 0.85 prints as
            ' 85.00.
            sTemp = Format(.RangeInfo(1, 7) * 100, "#####0.00")
            sSearchString = "[TORMIN]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            sTemp = Format(.RangeInfo(1, 8) * 100, "#####0.00")
            sSearchString = "[TORMAX]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If


            ' Restarts the search at zero, so the rated-load group is found even if it lies before
            ' the range tags in the template. DriverMaxBHP is held in HP and shown in
            ' PlotHelpers.PowerUnit.
            iPos = 0
            sTemp = Format(ucFlow.Convert(.DriverMaxBHP, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#####0.00")
            sSearchString = "[RATLOAD]"
            iPos = vBuffer.IndexOf(sSearchString, iPos)
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            ' Uses ACI_EngineDataMaxRPM when it is above zero, otherwise the frame rated speed.
            ' The format has no decimals, so 1199.6 prints as 1200.
            If .ACI_EngineDataMaxRPM > 0 Then sTemp = Format(.ACI_EngineDataMaxRPM, "######0") _
            Else sTemp = Format(.ACI_FrameRatedSpeed, "######0")
            sSearchString = "[RATSPEED]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            sTemp = Format(ucFlow.Convert(.Auxload, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#####0.00")
            sSearchString = "[AUXLOAD]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If


            ' ****set all 8 tables if $Viewer & Cyl info*****
            For i = 1 To .MaxNumberOfStages
                ' Stages past NumberOfStages, up to MaxNumberOfStages, get their three tags
                ' replaced by empty text. Unused stage rows in the template then come out blank
                ' instead of showing the tag.
                If i > .NumberOfStages Then
                    sTemp = ""
                    sSearchString = "[TS" + CStr(i) + "MIN]"
                    iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
                    If iPos > 0 Then
                        vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                        vBuffer = vBuffer.Insert(iPos, sTemp)
                    End If
                    sTemp = ""
                    sSearchString = "[TS" + CStr(i) + "MAX]"
                    iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
                    If iPos > 0 Then
                        vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                        vBuffer = vBuffer.Insert(iPos, sTemp)
                    End If

                    sTemp = ""
                    sSearchString = "[TD" + CStr(i) + "MAX]"
                    iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
                    If iPos > 0 Then
                        vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                        vBuffer = vBuffer.Insert(iPos, sTemp)
                    End If
                Else
                    ' For a used stage, RangeInfo columns 11 and 12 of that stage's row are stored
                    ' in deg F and shown in the chosen temperature unit.
                    sTemp = Format(ucFlow.Convert(.RangeInfo(i, 11), UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel), "#####0.00")
                    sSearchString = "[TS" + CStr(i) + "MIN]"
                    iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
                    If iPos > 0 Then
                        vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                        vBuffer = vBuffer.Insert(iPos, sTemp)
                    End If

                    sTemp = Format(ucFlow.Convert(.RangeInfo(i, 12), UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel), "#####0.00")
                    sSearchString = "[TS" + CStr(i) + "MAX]"
                    iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
                    If iPos > 0 Then
                        vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                        vBuffer = vBuffer.Insert(iPos, sTemp)
                    End If

                    ' *** the above is min overtravelled, the following is what you are supposed to get to ***
                    ' *** e.g., it should start at 1 final compression point less than the above ***
                    Dim dMyBestCase As Single = 999999
                    ' Takes the lowest HECylinderInfo column 33 over this stage's cylinders that
                    ' are not omitted, starting from 999999. With values 280 and 265 the result is
                    ' 265. If no cylinder qualifies, 999999 itself is converted and printed.
                    For cyl = 1 To .NumberOfCylinders
                        If .ACI_CylinderStage(cyl) = i And Not .ACI_CylindersOmitted(cyl) Then
                            If .HECylinderInfo(cyl, 33) < dMyBestCase Then dMyBestCase = .HECylinderInfo(cyl, 33)
                        End If
                    Next
                    sTemp = Format(ucFlow.Convert(CSng(dMyBestCase), UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", PlotHelpers.TemperatureLabel), "#####0.00")
                    sSearchString = "[TD" + CStr(i) + "MAX]"
                    iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
                    If iPos > 0 Then
                        vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                        vBuffer = vBuffer.Insert(iPos, sTemp)
                    End If
                End If
            Next

            ' **** Fill in Min max speeds and LK ***
            iPos = 0
            ' The speed section restarts the search at zero and fills five rows. Within each row
            ' the tags must appear in the order MINS, MAXS, EFFLS, and speeds are rounded to whole
            ' numbers.
            For i = 1 To 5
                sTemp = Format(.ACI_AsUsedRPMContraintsSpeed(i, 0), "#####0")
                sSearchString = "[MINS" + CStr(i) + "]"
                iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
                If iPos > 0 Then
                    vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                    vBuffer = vBuffer.Insert(iPos, sTemp)
                End If

                sTemp = Format(.ACI_AsUsedRPMContraintsSpeed(i, 1), "#####0")
                sSearchString = "[MAXS" + CStr(i) + "]"
                iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
                If iPos > 0 Then
                    vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                    vBuffer = vBuffer.Insert(iPos, sTemp)
                End If

                ' The EFFLS value is inserted as the kernel's string, without formatting.
                sTemp = .ACI_AsUsedRPMContraintsLS(i)
                sSearchString = "[EFFLS" + CStr(i) + "]"
                iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
                If iPos > 0 Then
                    vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                    vBuffer = vBuffer.Insert(iPos, sTemp)
                End If
            Next

            sTemp = Format(.ACI_AbsMinRatio, "#####0.00")
            sSearchString = "[MINSRAT]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            sTemp = Format(.ACI_AbsMaxRatio, "#####0.00")
            sSearchString = "[MAXSRAT]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If


            ' Picks the absolute-pressure unit for the gauge unit's family. The listed imperial
            ' units map to psiA, the metric ones to KPa, the bar ones to bar, and anything else to
            ' KPa. ToUpper makes the match case-blind, so barG maps to bar. The result also feeds
            ' [ATMPRESS], [PB] and [uABSPRES].
            Dim units As String = PlotHelpers.PressureUnit.ToUpper
            Dim sTempPress As String = ""
            Select Case units
                Case "PSIG", "PSIA", "INH2OG", "INH2OA", "INHGG", "INHGA", "OZ/IN²G", "OZ/IN²A"
                    sTempPress = "psiA"
                Case "KPAG", "KPA", "MMHGG", "MMHGA", "CMHGG", "CMHGA"
                    sTempPress = "KPa"
                Case "BARG", "BAR", "BARA"
                    sTempPress = "bar"
                Case Else
                    sTempPress = "KPa"
            End Select
            ' StageInfo column 134 of stage 1 is stored in psiA and shown in the absolute unit
            ' chosen above.
            sTemp = Format(ucFlow.Convert(.StageInfo(1, 134), UnitConversion.UnitTypeEnum.TypeAbsPressure, "psiA", sTempPress), "#####0.00")
            sSearchString = "[MAXPDIFF]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            ' ***FILL IN the Min Load for ABS min speed ***
            sTemp = Format(ucFlow.Convert(.ACI_AbsMinLoadHP, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#####0.00")
            sSearchString = "[ABSMINPWR]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If


            ' *** LOAD STEP Tool tip info, PS Change, LS basis, FLOW INCR ***
            sTemp = ToolTip1.GetToolTip(Me.lblMinLoadFlowInc)
            ' RefreshViewer sets these three tooltips from the combo texts. GetToolTip returns an
            ' empty string for a label that has none, so a report made before any refresh leaves
            ' these fields blank.
            sSearchString = "[MINLC]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            sTemp = ToolTip1.GetToolTip(Me.lblMaxLoadChng)
            sSearchString = "[MAXLC]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If
            sTemp = ToolTip1.GetToolTip(Me.lblNextLSBasis)
            sSearchString = "[LSSEL]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            ' *** Elevation *** 
            sTemp = Format(.Elevation, "#####0.00")
            ' Elevation is printed as stored, without conversion.
            sSearchString = "[ELEV]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            ' *** ATM Press *** 
            sTemp = Format(ucFlow.Convert(.AtmPress, UnitConversion.UnitTypeEnum.TypeAbsPressure, "psiA", sTempPress), "#####0.00")
            ' Atmospheric pressure and the flow base pressure are converted from psiA to the same
            ' absolute unit as [MAXPDIFF].
            sSearchString = "[ATMPRESS]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            ' *** PB/TB *** 
            sTemp = Format(ucFlow.Convert(.ACI_FrameBasePressAbsForFlow, UnitConversion.UnitTypeEnum.TypeAbsPressure, "psiA", sTempPress), "#####0.00")
            sSearchString = "[PB]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            ' The flow base temperature is held in deg R, unlike the stage temperatures, which are
            ' in deg F.
            sTemp = Format(ucFlow.Convert(.ACI_FrameBaseTempRForFlow, UnitConversion.UnitTypeEnum.TypeTemperature, "deg R", PlotHelpers.TemperatureLabel), "#####0.00")
            sSearchString = "[TB]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            ' *** VVCP list *** 
            iPos = 0
            ' The message defaults to no VVCPs. Each throw's device control is looked up by name
            ' on TabPage9, and a Tag of "0" marks a VVCP. When that device's Max differs from its
            ' Min, the adjustable warning is appended and the loop stops, so later throws cannot
            ' overwrite it.
            sTemp = "No VVCPs."
            Dim ucDevice As UnitConversion.UnitConvert
            For thrw = 1 To .NumberOfThrows
                ucDevice = CType(PlotHelpers.FindControlByName(Me.TabPage9, "ucPerfVarDevice" + CStr(thrw)), UnitConversion.UnitConvert)
                If ucDevice.Tag.ToString = "0" Then
                    sTemp = "Atleast one (1) VVCP detected. "
                    If ucDevice.Max <> ucDevice.Min Then
                        sTemp = sTemp & "Atleast one VVCP can be adjusted. These VVCPs need to be LOCKED so station personnel cannot change them."
                        Exit For
                    End If
                End If
            Next

            sSearchString = "[VVCPMSG]"
            ' The search uses iPos directly, which was reset to zero above, so this section may
            ' sit anywhere in the template.
            iPos = vBuffer.IndexOf(sSearchString, iPos)
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If


            ' *** Ambient Temperature de-Rate *** 
            sTemp = "No Driver Ambient De-rate."
            ' Rows 1 to 21 of the derate table are checked, and a positive value in column 0 or 1
            ' of any row selects the derate message. The loop does not stop early, but the message
            ' is the same for every hit.
            For rw = 1 To 21
                If (.DriverAmbientDerateData(0, rw) > 0) Or (.DriverAmbientDerateData(1, rw) > 0) Then
                    sTemp = "Driver Ambient Temperature De-rate is being applied. You will need to supply eRCM Epress with the Ambient Temperature."
                End If
            Next

            sSearchString = "[AMBDERATEMSG]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If

            ' *** Sidestreams *** 
            sTemp = "No Side Streams."
            ' A stage counts as using sidestreams when StageInfo column 129 or 130 is positive.
            ' The first such stage ends the search.
            For i = 1 To .NumberOfStages
                If (.StageInfo(i, 129) > 0) Or (.StageInfo(i, 130) > 0) Then
                    sTemp = "Sidestreams are in use. You will need to supply eRCM Express with the Volume IN/OUT and the Temperature IN for the stages affected."
                    Exit For
                End If
            Next

            sSearchString = "[SSMSG]"
            iPos = vBuffer.IndexOf(sSearchString, Math.Max(iPos, 0))
            If iPos > 0 Then
                vBuffer = vBuffer.Remove(iPos, sSearchString.Length)
                vBuffer = vBuffer.Insert(iPos, sTemp)
            End If


            ' ************ ACI Load Step Table *************************
            sSearchString = "ACI Index" + Space(ColumnPadding) + "Customer Load Step Naming\line "
            Dim iIndex As Single
            Dim ctr As Integer

            For ctr = 0 To Me.lstLoadSteps.Items.Count - 1
                iIndex = ctr + 1
                ' Each row is the 1-based index padded with spaces to 19 characters, followed by
                ' the list item text. Index 3 gets 18 spaces and index 12 gets 17.
                sSearchString = sSearchString & CStr(iIndex) & Space(19 - (iIndex.ToString.Length)) & Me.lstLoadSteps.Items.Item(ctr).ToString + "\line "
            Next

            ' Unlike the tags above, this tag and the unit tags use Replace, which fills every
            ' occurrence regardless of order.
            vBuffer = vBuffer.Replace("[LSDEF]", sSearchString)

            ' *** UNITS ***
            Dim sTempy As String = PlotHelpers.PressureUnit
            ' Turns superscript characters into RTF superscript groups. When the unit contains ³,
            ' only that character is converted; ² is converted only when no ³ is present. For
            ' example, oz/in²G becomes oz/in\super 2 \nosupersub\G.
            If sTempy.Contains("³") Or sTempy.Contains("²") Then

                iPos = sTempy.IndexOf("³")
                If iPos <> -1 Then
                    sTempy = sTempy.Replace("³", "\super 3 \nosupersub\")

                Else
                    sTempy = sTempy.Replace("²", "\super 2 \nosupersub\")

                End If
            End If
            sSearchString = "[uPRESS]"
            vBuffer = vBuffer.Replace(sSearchString, sTempy)

            ' The absolute unit gets the same superscript handling. The three names chosen above
            ' contain neither character, so they pass through unchanged.
            sTempy = sTempPress

            If sTempy.Contains("³") Or sTempy.Contains("²") Then

                iPos = sTempy.IndexOf("³")
                If iPos <> -1 Then
                    sTempy = sTempy.Replace("³", "\super 3 \nosupersub\")

                Else
                    sTempy = sTempy.Replace("²", "\super 2 \nosupersub\")

                End If
            End If
            sSearchString = "[uABSPRES]"
            vBuffer = vBuffer.Replace(sSearchString, sTempy)

            sTempy = PlotHelpers.TemperatureLabel
            ' The degree sign becomes the RTF Unicode escape for code 176, raised as superscript.
            If sTempy.Contains("°") Then
                sTempy = sTempy.Replace("°", "\super \u176 \nosupersub\")

            End If
            sSearchString = "[uTEMP]"
            vBuffer = vBuffer.Replace(sSearchString, sTempy)

            sTempy = PlotHelpers.PowerUnit
            ' The power unit is inserted as it is, with no RTF escaping.
            vBuffer = vBuffer.Replace("[uLOAD]", sTempy)

            ' *** ACI LOGO ***

            vBuffer = vBuffer.Replace("[ACILOGO1]", PlotHelpers.ReportLogo)

        End With


        ' **** done with data, save to file **************
        Try
            ' The buffer goes through RpsConvertBuffer before it is written. Any exception from
            ' either call shows the localized failure text plus the exception message, and the
            ' cursor returns to default on both paths.
            sSearchString = PlotHelpers.RpnEngine.RpsConvertBuffer(vBuffer)
            PlotHelpers.RpnEngine.RpsWriteToFile(Me.OutputFilePath, sSearchString)
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            With New ACI_Message_Box.ACIMsgBox
                .Display(PlotHelpers.LocalizedText.GetString("sRptGenFail") & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            End With
            Me.Cursor = Cursors.Default
        End Try


    End Sub


    ''' <summary>
    ''' Pops up the quick help window, centered over this form.
    ''' </summary>
    Private Sub ShowCenteredProgress(sender As System.Object, e As System.EventArgs) Handles mnuQuickHelp.Click
        ' Centres the help form over this one. With this form at X 100 and 800 wide and the help
        ' form 400 wide, X is 100 + (800 - 400) / 2 = 300. Show returns at once, leaving both
        ' forms usable.
        Dim p As New QuickHelpForm
        p.Location = New Point(CInt(Me.Location.X + (Me.Width - p.Width) / 2), CInt(Me.Location.Y + (Me.Height - p.Height) / 2))
        p.Show()
    End Sub


#Region "Performance Variable Devices Unit Bucket"

#End Region

    ''' <summary>
    ''' Recomputes Grid1 from the current combo and field values and stores the combo texts as label
    ''' tooltips for GenerateReport. In express mode with the plot form visible, load steps are
    ''' recalculated first, even when no file is loaded. Everything after the file-name check needs
    ''' a loaded file.
    ''' </summary>
    Private Sub RefreshViewer()
        Dim ucFlow As New UnitConversion.UnitConvert
        Dim z As New ACI_Message_Box.ACIMsgBox

        If Me.IsExpressMode AndAlso Me._plotForm.Visible Then
            Me._plotForm.RecalculateLoadSteps()

        End If
        If PlotHelpers.CurrentFileName = "" Then Exit Sub

        ' GenerateReport prints these tooltips on the automation report.
        ToolTip1.SetToolTip(lblNextLSBasis, cmbNxtLSBasedOn.Text)
        ToolTip1.SetToolTip(lblMinLoadFlowInc, cmbIncrements.Text & "%")
        ToolTip1.SetToolTip(lblMaxLoadChng, cmbMaxLoadChng.Text & "%")
        With PlotHelpers.Kernel
            .SetApplyeRCMExpressStartupErrorMask(chkDisableStartUpErrors.Checked)
            ' FillLoadStepGrid gets the basis code for the selected index and the increment and
            ' max-change percentages parsed by Val. Val reads the leading number of the text, so
            ' 10 gives 10 and an empty box gives 0.
            AutomationControlForm.FillLoadStepGrid(Me, Grid1, LoadStepForm.NextLSBasisCode(cmbNxtLSBasedOn.SelectedIndex), CSng(Val(cmbIncrements.Text)), CSng(Val(cmbMaxLoadChng.Text)), 9)
            ' Row 1, columns 7 and 8 show the up and down change percentages with one decimal, so
            ' 12.34 shows as 12.3.
            Grid1(1, 7).Value = Format(.NextLSUpPercentChange, "####0.0")
            Grid1(1, 8).Value = Format(.NextLSDownPercentChange, "####0.0")
            ' The sequences (Express mode only) follow the next step up or down from the current
            ' step as far as it goes.
            Dim ls As Integer = PlotHelpers.SelectedLoadStep
            ' TrimEnd strips the trailing separator, turning "3, 5, " into "3, 5". Outside express
            ' mode the cell is emptied.
            Grid1(1, 10).Value = If(IsExpressMode, NextStepSequence(ls, True).TrimEnd(","c, " "c), "")
            ' ls is reloaded so the down sequence starts from the same selected step as the up
            ' sequence.
            ls = PlotHelpers.SelectedLoadStep
            Grid1(1, 11).Value = If(IsExpressMode, NextStepSequence(ls, False).TrimEnd(","c, " "c), "")
            ' Marks the next steps of the current step to be found again.
            .CurrentLoadStep = PlotHelpers.SelectedLoadStep
            .FieldPs_psiG(ucFieldPs.ReturnValue)
            ' The avoidance option is set before ShutDownAvoidanceCalcs runs. Columns 14 and 15
            ' are filled only after it, with the suggested action as text and its value.
            .ShutDownAvoidanceOptions(Val(cmbShutDownAvoidOpt.Text))
            .ShutDownAvoidanceCalcs()
            Grid1(1, 14).Value = LoadStepForm.ShutDownActionText(.ShutDownActionSuggestion)
            Grid1(1, 15).Value = .ShutDownActionValue
        End With
    End Sub


#Region "Check Changes, Enable Save"

    ''' <summary>
    ''' When set, the combo handlers below skip the refresh. The code here only reads it.
    ''' </summary>
    Private _isSuppressed As Boolean


    ''' <summary>
    ''' Runs when the max-change or increment combo loses focus. It refreshes only when the report
    ''' is enabled, refreshing is not suppressed and a file is loaded.
    ''' </summary>
    Private Sub OnViewerActivated(sender As Object, e As System.EventArgs) Handles cmbMaxLoadChng.Leave, cmbIncrements.Leave

        If Not Me._isReportEnabled Then Exit Sub
        If Me._isSuppressed Then Exit Sub
        If PlotHelpers.CurrentFileName = "" Then Exit Sub

        Call RefreshViewer()

    End Sub

    ''' <summary>
    ''' Applies the same guards when a new item is selected in either combo. Picking from the list
    ''' refreshes at once, while typed text refreshes on leaving the box.
    ''' </summary>
    Private Sub OnViewerResized(sender As Object, e As System.EventArgs) Handles cmbMaxLoadChng.SelectedIndexChanged, cmbIncrements.SelectedIndexChanged
        If Not Me._isReportEnabled Then Exit Sub
        If Me._isSuppressed Then Exit Sub
        If PlotHelpers.CurrentFileName = "" Then Exit Sub

        Call RefreshViewer()


    End Sub

    Private Sub OnPlaceholderClick(sender As Object) Handles ucAutoDriverMaxLoad.TextAltered


    End Sub

#End Region

End Class
