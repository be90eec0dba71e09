Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private _percentForce As Boolean

    ''' <summary>
    ''' Fills each bracketed tag in the rich-text template held in ReportTemplates(1) with a value from
    ''' the kernel or the unit controls, converts the result and writes it to OutputFilePath. Most
    ''' tags are searched from the position of the previous one, so the template must list them in
    ''' the order used here.
    ''' </summary>
    Public Sub GenerateReport(Optional ByVal silentSave As Boolean = False)
        'creates the formatted rich text for the report
        'if silentSave is omitted or false, alert(s) may be displayed if there are errors
        'if silentSave is explicitly true, the reports are saved silently

        'could take longer than a normal operation, set the mouse icon to a busy status.
        Dim aciMessage As New ACI_Message_Box.ACIMsgBox
        Dim position As Integer
        Dim lengthAbbrev As String
        Dim minRating As Single
        Dim unitText As String
        Dim pressureAbbrev As String
        Dim kernelControl As eRCM_Kernel.eRCM_KernelControl
        Dim sideStreamFound As Boolean
        Dim placeholderNumber As Integer

        ' A blank template ends the call before the cursor changes, so nothing is written.
        If Trim(ReportTemplates(1)) = "" Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        Dim report As String
        report = ReportTemplates(1)

        kernelControl = Kernel

        'Replace the Units (notice that we are initializing the index 
        Dim tagIndex As Integer = 0
        Dim replacement As String = kernelControl.UnitName
        Dim tag As String = "[UNIT]"
        ' Each search starts where the previous tag was found. A match only counts when its index
        ' is above zero, so a tag at the very start of the text is left in place.
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the Unit Name
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the Date of this operation.
        replacement = Date.Now.ToString("yyyy-MMM-dd")
        tag = "[DATE]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        replacement = Date.Now.ToString("h:mm tt")
        tag = "[TIME]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Flow
        replacement = ucFlow.ActualText & " " & FlowRateUnit
        tag = "[FLOW]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and insert the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Load
        replacement = ucLoad.ActualText & " " & PowerUnit
        tag = "[LOAD]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'RPM
        replacement = ucOptCond2.ActualText & " RPM"
        tag = "[RPM]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Maximum Power
        replacement = ucMaxAllowedLoad.ActualText & " " & PowerUnit
        tag = "[MAXPOWER]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Torque
        replacement = ucTorque.ActualText & " %"
        tag = "[TORQUE]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Load Step
        replacement = StepNames(lstLoadSteps.SelectedIndex + 1)
        tag = "[LS]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Load Step description
        replacement = kernelControl.LoadStepName(lstLoadSteps.SelectedIndex + 1)
        replacement = replacement.Trim
        ' The first load step is shown as "Fully Loaded" when its name ends in a colon.
        If lstLoadSteps.SelectedIndex = 0 AndAlso Strings.Right(replacement, 1) = ":" Then
            replacement = "Fully Loaded"
        End If
        tag = "[LSDESCRIPT]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace Frame Name
        tagIndex = 0
        replacement = kernelControl.ModelFrameName
        tag = "[FRAME]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        replacement = ucRatedLoad.ActualText & " " & PowerUnit
        tag = "[RLOAD]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the "Stroke" of this cylinder
        replacement = Format(ucFlow.Convert(kernelControl.Stroke, UnitConversion.UnitTypeEnum.TypeDistance, "in", LengthUnit), "######0.000") & " " & LengthUnit
        tag = "[STROKE]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the "Rated Speed" of this frame
        replacement = kernelControl.RatedSpeed & " RPM"
        tag = "[RSPEED]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the "Rod Diameter" of this cylinder.
        replacement = Format(ucFlow.Convert(kernelControl.CECylinderInfo(1, 19), UnitConversion.UnitTypeEnum.TypeDistance, "in", LengthUnit), "######0.000") & " " & LengthUnit
        tag = "[RODDIAM]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If


        'Replace the Rated Load (Compression) Need to go through each throw and take the smallest Rated value (so even if the throws mat change, the report should still only display the min)
        minRating = 1000000000.0!
        For throwNumber As Integer = 1 To kernelControl.NumberOfThrows
            If kernelControl.ThrowInfo(throwNumber, 15) < minRating Then
                minRating = kernelControl.ThrowInfo(throwNumber, 15)
            End If
        Next
        ' A negative minimum is shown as N/A rather than converted.
        If minRating < 0.0 Then
            replacement = "N/A"
        Else
            ' Ratings are held in lbf and converted into ForceUnit, which this report uses as the
            ' force unit.
            replacement = Format(ucFlow.Convert(minRating, UnitConversion.UnitTypeEnum.TypeForce, "lbf", ForceUnit), "#########0.0") & " " & ForceUnit
        End If
        tag = "[RLCOMP]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the Rated Load (Tension) Need to go through each throw and take the smallest Rated value (so even if the throws mat change, the report should still only display the min)
        minRating = 1000000000.0!
        For throwNumber As Integer = 1 To kernelControl.NumberOfThrows
            If kernelControl.ThrowInfo(throwNumber, 16) < minRating Then
                minRating = kernelControl.ThrowInfo(throwNumber, 16)
            End If
        Next
        If minRating < 0.0 Then
            replacement = "N/A"
        Else
            replacement = Format(ucFlow.Convert(minRating, UnitConversion.UnitTypeEnum.TypeForce, "lbf", ForceUnit), "#########0.0") & " " & ForceUnit
        End If
        tag = "[RLTENS]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the "Guide Rod Load (Compression)" Need to go through each throw and take the smallest Rated value (so even if the throws mat change, the report should still only display the min)
        minRating = 1000000000.0!
        For throwNumber As Integer = 1 To kernelControl.NumberOfThrows
            If kernelControl.ThrowInfo(throwNumber, 11) < minRating Then
                minRating = kernelControl.ThrowInfo(throwNumber, 11)
            End If
        Next
        replacement = Format(ucFlow.Convert(minRating, UnitConversion.UnitTypeEnum.TypeForce, "lbf", ForceUnit), "#########0.0") & " " & ForceUnit
        tag = "[GRLCOMP]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the "Guide Rod Load (Tension)" Need to go through each throw and take the smallest Rated value (so even if the throws mat change, the report should still only display the min)
        minRating = 1000000000.0!
        For throwNumber As Integer = 1 To kernelControl.NumberOfThrows
            If kernelControl.ThrowInfo(throwNumber, 12) < minRating Then
                minRating = kernelControl.ThrowInfo(throwNumber, 12)
            End If
        Next
        replacement = Format(ucFlow.Convert(minRating, UnitConversion.UnitTypeEnum.TypeForce, "lbf", ForceUnit), "#########0.0") & " " & ForceUnit
        tag = "[GRLTENS]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the "Percent Reversal" (this applies to the frame, not the cylinder)
        replacement = kernelControl.ACI_FrameMinDegreesOfReversal & " deg"
        tag = "[PRDEGS]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the Elevation
        tagIndex = 0
        ' Elevation is held in feet. Any length unit containing an M, in either case, reports it
        ' in metres; every other unit reports it in feet.
        If LengthUnit.ToUpper.Contains("M") Then
            lengthAbbrev = "m"
        Else
            lengthAbbrev = "ft"
        End If
        replacement = Format(ucFlow.Convert(kernelControl.Elevation, UnitConversion.UnitTypeEnum.TypeDistance, "ft", lengthAbbrev), "#######0.0") & " " & lengthAbbrev
        tag = "[ELEV]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the Atmospheric Pressure
        If PressureUnit.ToUpper.Contains("PSI") Then
            pressureAbbrev = "psiA"
        ElseIf PressureUnit.ToUpper.Contains("BAR") Then
            pressureAbbrev = "barA"
        Else
            pressureAbbrev = "kpaA"
        End If
        replacement = Format(ucFlow.Convert(kernelControl.AtmPress, UnitConversion.UnitTypeEnum.TypeAbsPressure, "psiA", pressureAbbrev), "#########0.0") & " " & pressureAbbrev
        tag = "[ATMPRESS]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the Ambient Temperature
        If Kernel.ACI_EngineDataInUse Then
            replacement = Format(ucFlow.Convert(kernelControl.ACI_StationAmbientTempF, UnitConversion.UnitTypeEnum.TypeTemperature, "deg F", TemperatureLabel), "#########0.0") & " " & TemperatureLabel
        Else
            replacement = "N/A"
        End If
        tag = "[AMBIENT]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the Base Pressure
        replacement = Format(ucFlow.Convert(kernelControl.ACI_FrameBasePressAbsForFlow, UnitConversion.UnitTypeEnum.TypeAbsPressure, "psiA", pressureAbbrev), "#########0.0") & " " & pressureAbbrev
        tag = "[PBASE]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the Base Temperature
        replacement = Format(ucFlow.Convert(kernelControl.ACI_FrameBaseTempRForFlow, UnitConversion.UnitTypeEnum.TypeTemperature, "deg R", TemperatureLabel), "#########0.0") & " " & TemperatureLabel
        tag = "[TBASE]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the Gas Method
        Select Case kernelControl.GetGasInfo(0)
            Case 1
                replacement = "Redlich-Kwong"
            Case 2
                replacement = "AGA8"
            Case 3
                replacement = "RK BxBx"
            Case 4
                replacement = "BWR"
            Case 5
                replacement = "NIST"
            Case 6
                replacement = "VMG"
            Case 7
                replacement = "ProSim"
        End Select
        tag = "[GASMETHOD]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Auxiliary Load
        replacement = Format(ucFlow.Convert(kernelControl.Auxload, UnitConversion.UnitTypeEnum.TypePower, "HP", PowerUnit), "#########0.0") & " " & PowerUnit
        tag = "[AUXLOAD]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Side Stream Out
        For stageIndex As Integer = 1 To kernelControl.NumberOfStages
            ' One stage with a positive value in column 129 or 130 is enough to report a side
            ' stream.
            If (kernelControl.StageInfo(stageIndex, 129) > 0.0# Or kernelControl.StageInfo(stageIndex, 130) > 0.0#) Then sideStreamFound = True : Exit For
        Next
        If sideStreamFound Then replacement = "Yes" Else replacement = "No"
        tag = "[SSPRESENT]"
        tagIndex = report.IndexOf(tag, tagIndex)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        End If

        'Replace the Average Piston Velocity Use the stroke of this selected cylinder
        If LengthUnit.Contains("m") Then
            replacement = Format(ucLoad.Convert(kernelControl.Stroke * 2 / 12 * ucOptCond2.ReturnValue, UnitConversion.UnitTypeEnum.TypePistonRate, "ft/min", "m/min"), "########0.00") & " m/min"
        Else
            'English
            replacement = Format(kernelControl.Stroke * 2 / 12 * ucOptCond2.ReturnValue, "########0.00") & " ft/min"
        End If
        tag = "[AVGPISTONVEL]"
        ' From here on the tags are searched from the top. When one is missing, tagIndex goes back
        ' to 0, so the stage search below starts at the top.
        tagIndex = report.IndexOf(tag, 0)
        If tagIndex > 0 Then
            'Actually remove the tag and replace it with the value
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, replacement)
        Else
            tagIndex = 0
        End If

        'Replace the Errors string
        unitText = kernelControl.FullEnglishErrors(kernelControl.ACI_ErrorsFound, 0)
        ' Error lines are joined into one comma-separated line.
        unitText = unitText.Replace(vbCrLf, ", ")
        ' Overload is added when the unit's single-point BHP exceeds the frame's maximum allowed
        ' BHP.
        If kernelControl.ACI_SinglePointUnitBHP > kernelControl.ACI_FrameMaxAllowedBHP Then
            unitText = "Overload, " & unitText
        End If
        ' Drops the trailing separator left by a final line break.
        If Strings.Right(unitText, 2) = ", " Then unitText = unitText.Substring(0, unitText.Length - 2)
        tag = "[ERRORS]"
        tagIndex = report.IndexOf(tag, 0)
        If tagIndex > 0 Then
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, unitText)
        Else
            tagIndex = 0
        End If

        'Replace the Warnings string
        unitText = kernelControl.FullEnglishErrors(0, kernelControl.ACI_WarningsFound)
        ' Modes 1 and 2 append the basis of the special two-stage calculation: a fixed inter-stage
        ' pressure or a side-stream flow, both taken from stage 1.
        Select Case Kernel.Special2StageMode
            Case 1 : unitText &= " Based on a fixed n-stg pressure of " & Format(ucFlow.Convert(Kernel.StageInfo(1, 139), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PressureUnit), "#######0.000") & " " & PressureUnit
            Case 2 : unitText &= " Based on a Side Stream Out of " & Format(ucFlow.Convert(Kernel.StageInfo(1, 130), UnitConversion.UnitTypeEnum.TypeFlowRate, "MMscfd", FlowRateUnit), "#######0.000") & " " & FlowRateUnit
        End Select
        tag = "[WARNING]"
        tagIndex = report.IndexOf(tag, 0)
        If tagIndex > 0 Then
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, unitText)
        Else
            tagIndex = 0
        End If

        'Replace the Notes string
        unitText = kernelControl.GetUnitNotes
        ' Notes over 295 characters are cut to 295 and marked with "...", so at most 298
        ' characters are inserted.
        If unitText.Length > 295 Then unitText = unitText.Substring(0, 295) & "..."
        tag = "[PNOTES]"
        tagIndex = report.IndexOf(tag, 0)
        If tagIndex > 0 Then
            report = report.Remove(tagIndex, tag.Length)
            report = report.Insert(tagIndex, unitText)
        Else
            tagIndex = 0
        End If

        'Replace the Stage Specific informaction starting with the first stage then look for the last stage.
        placeholderNumber = 1
        ' Stage placeholders are searched from the notes tag onward, so they must follow it in the
        ' template.
        Dim index As Integer = tagIndex
        For stage As Integer = 1 To 6
            ' Only existing stages, up to six, are filled, and stage n fills [SSn].
            If stage <= kernelControl.NumberOfStages Then
                index = report.IndexOf("[SS" & placeholderNumber & "]", tagIndex)
                Call FillStagePlaceholders(stage, index, report, placeholderNumber)
                placeholderNumber += 1
            End If
        Next
        ' Placeholders left over for stages that do not exist are passed to FillStagePlaceholders
        ' with ColumnPadding in place of a stage number.
        For stageIndex As Integer = 1 To 6
            If report.Contains("[SS" & stageIndex & "]") Then
                Call FillStagePlaceholders(ColumnPadding, tagIndex, report, stageIndex)
            End If
        Next

        'Replace the "guide rod load" messages for concurrent, non-concurrent, or ignored
        For throwNumber As Integer = 1 To 6
            ' Each throw's mode tag is searched from where the previous one was found, so [1MODE]
            ' to [6MODE] must appear in order.
            index = report.IndexOf("[" & throwNumber & "MODE]", index)
            Call FillThrowPlaceholders(throwNumber, index, report)
        Next

        'Since text can not contain superscripts or subscripts, params should never have images, convert the superscripted values to text.
        unitText = PressureUnit
        If unitText.Contains("³") Or unitText.Contains("²") Then
            position = unitText.IndexOf("³")
            If position <> -1 Then
                unitText = unitText.Replace("³", "\super 3 \nosupersub\")
            Else
                unitText = unitText.Replace("²", "\super 2 \nosupersub\")
            End If
        End If
        tag = "[uPRESS]"
        report = report.Replace(tag, unitText)
        'replace the abbreviation for distance
        unitText = LengthUnit
        tag = "[uLEN]"
        report = report.Replace(tag, unitText)
        'replace the abbreviation for temperature.
        unitText = TemperatureLabel
        If unitText.Contains("°") Then
            unitText = unitText.Replace("°", "\super \u176 \nosupersub\")
        End If
        tag = "[uTEMP]"
        report = report.Replace(tag, unitText)
        'replace the abbreviation for power
        report = report.Replace("[uLOAD]", PowerUnit)
        'replace the abbreviation for flow
        unitText = FlowRateUnit
        If unitText.Contains("³") Or unitText.Contains("²") Then
            position = unitText.IndexOf("³")
            If position <> -1 Then
                unitText = unitText.Replace("³", "\super 3 \nosupersub")
            Else
                unitText = unitText.Replace("²", "\super 2 \nosupersub")
            End If
        End If
        tag = "[uFLOW]"
        report = report.Replace(tag, unitText)
        'replace the abbreviation for force
        If _percentForce Then
            report = report.Replace("[uFORCE]", "%")
        Else
            report = report.Replace("[uFORCE]", ForceUnit)
        End If
        'Replace the [FILELOC]
        unitText = ShortenPath(CurrentFileName, 50)
        tag = "[FILELOC]"
        ' A backslash starts an RTF control word, so path separators are written as forward
        ' slashes.
        report = report.Replace(tag, Replace(unitText, "\", "/", 1, -1, CompareMethod.Binary))

        'Replace the logo
        position = report.IndexOf("[ACILOGO]", 0)
        If position <> -1 Then
            report = report.Remove(position, "[ACILOGO]".Length)
            report = report.Insert(position, ReportLogo)
        End If

        Try
            ' Only the conversion and the file write are inside the handler.
            tag = RpnEngine.RpsConvertBuffer(report)
            RpnEngine.RpsWriteToFile(OutputFilePath, tag)
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' With silentSave set, the failure is dropped without a message.
            If silentSave = False Then
                Dim errorBox As New ACI_Message_Box.ACIMsgBox
                errorBox.Display(LocalizedText.GetString("sRptGenFail") & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "eRCM Viewer", "", LocalizedText.GetString("sOk"), "", Nothing, Nothing)
            End If
            Me.Cursor = Cursors.Default
        End Try
        ' Releases the reference to the kernel.
        kernelControl = Nothing
    End Sub

End Class
