Imports System.IO
Imports UnitConversion
Imports ACI_Message_Box

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Methods"

    ''' <summary>
    ''' Returns True only when the first command-line argument names an existing file with the
    ''' expected extension and that file has been loaded. Returns False when there is no argument,
    ''' the type is wrong, the file is missing, or an error occurs. showMessage hides only the
    ''' wrong-type message; the not-found and error messages always appear.
    ''' </summary>
    Private Function TryLoadCommandLineFile(ByVal fileExtension As String,
                                            ByVal fileTypeName As String,
                                            Optional ByVal showMessage As Boolean = True) As Boolean


        'Declarations
        Dim msgBox As New ACIMsgBox
        Dim filePath As String

        'Logic
        If Environment.GetCommandLineArgs.Count > 1 Then
            ' Argument 0 is the program's own path, so the file to open is argument 1. Any later
            ' arguments are ignored.
            filePath = Environment.GetCommandLineArgs(1)

            Try
                filePath = Kernel.RemoveDoubleQoutes(filePath)
                ' A relative path resolves against the current directory. Invalid path characters
                ' throw here, and the Catch below reports them.
                filePath = Path.GetFullPath(filePath)
                If Not File.Exists(filePath) Then
                    ' Before reporting "not found", the path is tried once more in this altered
                    ' form.
                    filePath = Kernel.ACI_InternetCleanup(filePath)
                End If

                If File.Exists(filePath) Then
                    ' The comparison ignores case. fileExtension must include the leading dot,
                    ' because Path.GetExtension returns values like ".txt".
                    If String.Equals(Path.GetExtension(filePath).ToLower, fileExtension.ToLower) Then
                        CurrentFileName = filePath
                        OpenViewerFile()

                        Return True
                    Else
                        'Let the user know the file is not of the expected type
                        If showMessage Then
                            msgBox.Display("File is not an " & fileTypeName & " file.", , "File Load Error",,,, Nothing)
                        End If
                    End If

                Else
                    msgBox.Display("File " & filePath & " not found.", , "File Load Error",,,, Nothing)
                End If

            Catch ex As Exception
                msgBox.Display("An error occurred trying to open the file. The message was: " & ex.Message, , "File Load Error",,,, Nothing)

            End Try

        End If

        Return False


    End Function

    ''' <summary>
    ''' Loads PlotHelpers.CurrentFileName into the kernel and shows the unit: load-step lists,
    ''' ranges and defaults, limits, file information and the recent lists.
    ''' </summary>
    Private Sub OpenViewerFile()

        Dim msgBox As New ACIMsgBox
        Dim filePath As String = PlotHelpers.CurrentFileName

        ResetForm()

        If Not File.Exists(filePath) Then
            msgBox.Display("File " & filePath & " not found.", , "File Load Error",,,, Nothing)
            Exit Sub
        End If
        If Kernel.LoadViewerFile(filePath) <> "" Then
            msgBox.Display("File is not an eRCM Viewer file.", , "File Load Error",,,, Nothing)
            Exit Sub
        End If

        PlotHelpers.CurrentFileName = filePath
        Me.Text = _defaultCaption & " - " & Path.GetFileName(filePath)
        MinSuctionPressure = Kernel.RangeInfo(1, 1) : MaxSuctionPressure = Kernel.RangeInfo(1, 2)
        MinDischargePressure = Kernel.RangeInfo(1, 3) : MaxDischargePressure = Kernel.RangeInfo(1, 4)
        MinUnitSpeed = Kernel.RangeInfo(1, 5) : MaxUnitSpeed = Kernel.RangeInfo(1, 6)
        BasePressurePsia = Kernel.ACI_FrameBasePressAbsForFlow
        BaseTemperatureR = Kernel.ACI_FrameBaseTempRForFlow
        GasBaseZ = Kernel.StageInfo(1, 15)
        GasSpecificGravity = Kernel.StageInfo(1, 16)
        GasMoleWeight = Kernel.StageInfo(1, 17)
        _relativeHumidity = Val(Kernel.RelativeHumidity)
        _wetCompoundAmounts = New Single() {}
        If Kernel.GetGasInfo(0) = 7 Then
            _wetCompoundAmounts = Kernel.ACI_GasDataGasAnalysis(1).Skip(1).Select(Function(x) CSng(x)).ToArray()
        End If

        RestoreLoadStepStates(filePath)
        For i As Integer = 1 To Kernel.NumberOfLoadSteps
            StepNames(i) = Kernel.LoadStepName(i)
            lstLoadSteps.Items.Add(i & ": " & StepNames(i), Kernel.ACI_LoadStepActive(i))
        Next

        RefreshPerformanceView()
        ' The stages' base suction temperatures follow the defaults shown, as they do on each edit
        ' (OnUnitConvertChanged2); the automation panel restores the point from them.
        For i As Integer = 1 To Kernel.NumberOfStages
            Kernel.ACI_SetStageDataBaseTs(i, CType(FindControlByName(Panel8, "ucOptCond" & i + 2), UnitConvert).ReturnValue)
        Next
        temp_DriverMaxLoad = ucMaxDriverLoad.ReturnValue
        UpdateLimitDisplays()
        LoadPressureDropData()
        ShowFileInfo()
        txtUnitNotes.Text = Kernel.GetUnitNotes
        ' The unit's picture sits beside its file under the same name; LoadUnitDiagram derives each step's from it.
        _diagramPath = Path.ChangeExtension(filePath, ".png")
        AddRecentFile(filePath)
        AddRecentPlace(Path.GetDirectoryName(filePath))

        mnuPrintGraph.Enabled = True
        mnuPrintPointReport.Enabled = True
        mnuAutomationRpt.Enabled = True
        mnuMapsTables.Enabled = Not Kernel.FileLocked
        strLoadCurveVerified = Kernel.VerifierNote
        lblVerifiedCurves.Visible = strLoadCurveVerified <> ""

        _isLoading = False
        If File.Exists(_startupViewFile) Then tabPointPerf.SelectedIndex = If(File.ReadLines(_startupViewFile).FirstOrDefault() = "T", 8, 6)
        lstLoadSteps.SelectedIndex = 0
        RefreshLoadStepList(Me, EventArgs.Empty)

        pnl2StgSpecialMode.Visible = (Kernel.Special2StageMode = 1)
        uc2StgSpecialMode.ReturnValue = Kernel.StageInfo(1, 139)
        ' The toggle turns the fixed interstage pressure on when the file gives one, as the kernel uses it, and off at 0.
        lbl2StgSpecialMode.Tag = If(uc2StgSpecialMode.ReturnValue = 0, "*", Nothing) : ToggleSpecialMode()

    End Sub

    ''' <summary>
    ''' Points PlotHelpers.LoadStepSettingsFile at the unit's LSSettings file in the application data folder, where
    ''' ResetForm keeps each load step's check state, and gives the kernel the states kept there. ResetForm
    ''' writes only into an existing file, so an absent one is created empty.
    ''' </summary>
    Private Sub RestoreLoadStepStates(ByVal filePath As String)
        PlotHelpers.LoadStepSettingsFile = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & Path.GetFileName(filePath) & ".lss"
        Try
            If Not File.Exists(PlotHelpers.LoadStepSettingsFile) Then File.Create(PlotHelpers.LoadStepSettingsFile).Dispose()
            Using reader As New BinaryReader(File.OpenRead(PlotHelpers.LoadStepSettingsFile))
                For i As Integer = 1 To Math.Min(Kernel.NumberOfLoadSteps, reader.BaseStream.Length)
                    Kernel.ACI_SetLoadStepActive(i, reader.ReadBoolean())
                Next
            End Using
        Catch ex As Exception
            ' Where the folder can't be written, no states are kept.
            PlotHelpers.LoadStepSettingsFile = ""
        End Try
    End Sub

    ''' <summary>
    ''' Loads the picture data of the report logo from the logo RTF file
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadReportLogo()

        'Declarations
        Try

            Dim rtfText As String
            ' The file is opened read-only with FileShare.Read, so other readers are not blocked
            ' while it is read.
            Using reader As New StreamReader(File.Open(ProgramFolder & "ACIRptLogo.rtf", FileMode.Open, FileAccess.Read, FileShare.Read))
                rtfText = reader.ReadToEnd
            End Using

            ' If the file has no "{\pict" group, IndexOf returns -1 and Substring throws. The
            ' Catch then shows the cannot-open message and ReportLogo is left unchanged.
            Dim pictStart As Integer = rtfText.IndexOf("{\pict")
            ' Keeps everything from "{\pict" to the end of the file, with every "\par}" removed.
            ReportLogo = rtfText.Substring(pictStart).Replace("\par}", "")

        Catch ex As Exception
            Dim msgBox As New ACIMsgBox
            msgBox.Display("Cannot find or open the 'ACIRptLogo.rtf'.",, "eRCM Viewer",,
                            LocalizedText.GetString("sOk"),, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Attempts to set the units in the text boxes based on the values in the registry created in the eRCM Program
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadUnitSettings()
        'Get the sub key from the registry
        Dim unitsKey As Microsoft.Win32.RegistryKey
        ' Each GetValue below falls back to its second argument when that value is absent from the
        ' key.
        unitsKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\")

        'Load last used units of measure
        PressureUnit = unitsKey.GetValue("PressureUnits", "psiG")
        TemperatureLabel = unitsKey.GetValue("TempUnits", "° F")
        PowerUnit = unitsKey.GetValue("PowerUnits", "HP")
        StrokeUnit = unitsKey.GetValue("StrokeUnits", "%")
        FlowRateUnit = unitsKey.GetValue("FlowUnits", "MMscfd")
        ForceUnit = unitsKey.GetValue("ForceUnits", "lbf")
        FuelRateUnit = unitsKey.GetValue("FuelrateUnits", "scf/hr")
        LengthUnit = unitsKey.GetValue("LengthUnits", "in")
        unitsKey.Close()

        'Optimization Condition Pressures
        ucOptCond0.QuickSet(0.0F, UnitTypeEnum.TypePressure, PressureUnit, "psig", "#####0.00", Color.PeachPuff)
        ' Both pressure fields use the stored pressure unit.
        ucOptCond1.QuickSet(0.0F, UnitTypeEnum.TypePressure, PressureUnit, "psig", "#####0.00", Color.PeachPuff)

        'Optimization Condition Speeds
        ucOptCond2.QuickSet(0.0F, UnitTypeEnum.TypeSpeed, "rpm", "rpm", "######0.0", Color.PeachPuff)

        'Optimization Condition Temperatures
        ucOptCond3.QuickSet(0.0F, UnitTypeEnum.TypeTemperature, TemperatureLabel, "deg F", "#####0.00", Color.PeachPuff)
        ' All temperature fields, including ucOptCond10, use the same stored temperature label.
        ucOptCond4.QuickSet(0.0F, UnitTypeEnum.TypeTemperature, TemperatureLabel, "deg F", "#####0.00", Color.PeachPuff)
        ucOptCond5.QuickSet(0.0F, UnitTypeEnum.TypeTemperature, TemperatureLabel, "deg F", "#####0.00", Color.PeachPuff)
        ucOptCond6.QuickSet(0.0F, UnitTypeEnum.TypeTemperature, TemperatureLabel, "deg F", "#####0.00", Color.PeachPuff)
        ucOptCond7.QuickSet(0.0F, UnitTypeEnum.TypeTemperature, TemperatureLabel, "deg F", "#####0.00", Color.PeachPuff)
        ucOptCond8.QuickSet(0.0F, UnitTypeEnum.TypeTemperature, TemperatureLabel, "deg F", "#####0.00", Color.PeachPuff)

        'Optimization Condition Percents
        ucOptCond9.QuickSet(0.0F, UnitTypeEnum.TypePercent, "%", "%", "###0.0", Color.PeachPuff)

        'Optimization Condition Additional Condition temperature
        ucOptCond10.QuickSet(0.0F, UnitTypeEnum.TypeTemperature, TemperatureLabel, "deg F", "#####0.00", Color.PeachPuff)

        'Load Per Cylinder
        ucLoad.QuickSet(0.0F, UnitTypeEnum.TypePower, PowerUnit, "HP", "#####0.00", Color.PeachPuff)
        ' Both load fields and the rated, maximum and annotation load fields use the stored power
        ' unit.
        ucLoad2.QuickSet(0.0F, UnitTypeEnum.TypePower, PowerUnit, "HP", "#####0.00", Color.PeachPuff)

        'Flow through Cylinder
        ucFlow.QuickSet(0.0F, UnitTypeEnum.TypeFlowRate, FlowRateUnit, "MMscfd", "#####0.00", Color.PeachPuff)
        ucFlow2.QuickSet(0.0F, UnitTypeEnum.TypeFlowRate, FlowRateUnit, "MMscfd", "#####0.00", Color.PeachPuff)

        'Torque
        ucTorque.QuickSet(0.0F, UnitTypeEnum.TypePercent, "%", "%", "###0.0", Color.PeachPuff)
        ' Speed, percent, torque and efficiency fields use fixed units that are not read from the
        ' registry.
        ucTorque2.QuickSet(0.0F, UnitTypeEnum.TypePercent, "%", "%", "###0.0", Color.PeachPuff)

        'FuelRate
        ucFuelRate.QuickSet(0.0F, UnitTypeEnum.TypeFuelRate, FuelRateUnit, "scf/hr", "#####0.00", Color.PeachPuff)

        'IsenEff
        ucIsenEff.QuickSet(0.0F, UnitTypeEnum.TypePercent, "%", "%", "###0.0", Color.PeachPuff)

        'Rated Load
        ucRatedLoad.QuickSet(0.0F, UnitTypeEnum.TypePower, PowerUnit, "HP", "#####0.00", Color.PeachPuff)

        'Max Cylinder Load
        ucMaxDriverLoad.QuickSet(0.0F, UnitTypeEnum.TypePower, PowerUnit, "HP", "#####0.00", Color.PeachPuff)

        'Max Allowed Load
        ucMaxAllowedLoad.QuickSet(0.0F, UnitTypeEnum.TypePower, PowerUnit, "HP", "#####0.00", Color.PeachPuff)

        'Annotation Information
        ucLoadInfo0.QuickSet(0.0F, UnitTypeEnum.TypePower, PowerUnit, "HP", "#####0.00", Color.PeachPuff)
        ucLoadInfo1.QuickSet(0.0F, UnitTypeEnum.TypeFlowRate, FlowRateUnit, "MMscfd", "#####0.00", Color.PeachPuff)


        ' This runs only after every field has been set up.
        ApplyUnitSettings()

    End Sub

    Private Sub ShowFileInfo()

        Dim infoText As String
        Dim gasMethod As String

        With Kernel
            infoText = "Date Created: " &
                .DateViewerFileCreated & vbNewLine
            infoText &= "    Created by: " &
                .UsersName & vbNewLine & vbNewLine
            infoText &= "Created in eRCM Version: " & .GeteRCMVersion & vbNewLine & vbNewLine

            gasMethod = ""


            ' The picture is shown only for code 7, not for code 8 ("ProSim (table)").
            pbAboutProSIm.Visible = (.GetGasInfo(0) = 7) 'Prosim

            ' Codes 1 and 3 both map to Redlich-Kwong. Code 5 and any other unlisted code leave
            ' gasMethod empty, so the line below ends with no method name.
            Select Case .GetGasInfo(0)
                Case 1
                    gasMethod = "Redlich-Kwong"
                Case 2
                    gasMethod = "AGA-8"
                Case 3
                    gasMethod = "Redlich-Kwong"
                Case 4
                    gasMethod = "BWR"
                Case 6
                    gasMethod = "NIST"
                Case 7
                    gasMethod = "ProSim"
                Case 8
                    gasMethod = "ProSim (table)"
            End Select

        End With

        ' The four line breaks separate the header lines from the gas analysis text that follows.
        infoText &= "Gas Method Used: " & gasMethod & vbNewLine & vbNewLine & vbNewLine & vbNewLine


        infoText &= BuildGasAnalysisText()

        txtFileInfo.Text = infoText

    End Sub


#End Region


End Class
