' Sets up and drives the viewer's main form. On load it licenses the chart, PDF and report
' libraries, reads shuffled adverts from a password-protected SQLite file, and creates the
' calculation kernel in PlotHelpers. It then restores settings from the current user's registry
' key and prepares the curve bitmap, the grids and the default plot options. After a model is
' loaded, UpdateLimitDisplays copies the kernel's frame and stage limits into the summary boxes
' and rebuilds the heading tooltips from those boxes. The same registry key holds the license
' acceptance, auto-update and window scale values that the load, menu and update handlers read and
' write.
#Region "Imports statements"

Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.ComponentModel
Imports SFA = SFAStreamCalculator
Imports UnitConversion
imports eRCM_Kernel
Imports eRCM_Kernel.eRCM_KernelControl
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32
Imports System.Data.SQLite
Imports ACI_Message_Box.ACIMsgBox
Imports PDFTech
Imports Nevron
Imports Nevron.Presentation
Imports Nevron.Chart

#End Region

Public Partial Class MainForm
    Inherits System.Windows.Forms.Form

#Region "UI controls"

    ''' <summary>
    ''' Reads from the kernel held in PlotHelpers, so it only gives meaningful values once a model
    ''' has been loaded there; it ends by rebuilding the heading tooltips from the values it has
    ''' just set.
    ''' </summary>
    Private Sub UpdateLimitDisplays()

        'Set user summary data

        Dim ModConst As eRCM_KernelControl = PlotHelpers.Kernel

        ' The kernel holds these as fractions and the boxes show percent, so 0.15 becomes 15.
        ucMinSuctVE.ReturnValue = CSng(ModConst.ACI_FrameMinVE * 100)
        ucMinDischVE.ReturnValue = CSng(ModConst.ACI_FrameMinVEd * 100)

        Dim f_tmp As Single
        Dim i As Integer
        ' Seeded high so the first real value replaces it; the loop keeps the smallest column-33
        ' value over both the head-end and crank-end entries of cylinders 1 to NumberOfCylinders,
        ' e.g. HE 300 and CE 280 give 280; with no cylinders the box shows 999999.
        f_tmp = 999999
        For i = 1 To ModConst.NumberOfCylinders
            If ModConst.HECylinderInfo(i, 33) < f_tmp Then
                f_tmp = ModConst.HECylinderInfo(i, 33)
            End If
            If ModConst.CECylinderInfo(i, 33) < f_tmp Then
                f_tmp = ModConst.CECylinderInfo(i, 33)
            End If
        Next
        ucMaxTd.ReturnValue = f_tmp

        ucMinDegPinRev.ReturnValue = CSng(ModConst.ACI_FrameMinDegreesOfReversal)
        ' The minimum opposing-force limit depends on the OEM set in the kernel: fixed values for
        ' most groups, the kernel's own frame value for one group, and 3 for any OEM not listed.
        Select Case ModConst.OEMID
            Case ACI_Message_Box.ACIMsgBox.CompanyList.DRJ, ACI_Message_Box.ACIMsgBox.CompanyList.Ingersoll_Rand_DRFD, ACI_Message_Box.ACIMsgBox.CompanyList.DresserRand
                ucMinAllowOppForce.ReturnValue = 25
            Case ACI_Message_Box.ACIMsgBox.CompanyList.ECC, ACI_Message_Box.ACIMsgBox.CompanyList.Hanwha
                ucMinAllowOppForce.ReturnValue = 15
            Case ACI_Message_Box.ACIMsgBox.CompanyList.Arroyo
                ucMinAllowOppForce.ReturnValue = 10
            Case ACI_Message_Box.ACIMsgBox.CompanyList.GE_Superior,
               ACI_Message_Box.ACIMsgBox.CompanyList.Secoh_Compressor,
               ACI_Message_Box.ACIMsgBox.CompanyList.Gardner_Denver,
               ACI_Message_Box.ACIMsgBox.CompanyList.CAC,
               ACI_Message_Box.ACIMsgBox.CompanyList.Shimadzu,
               ACI_Message_Box.ACIMsgBox.CompanyList.Mayekawa
                ucMinAllowOppForce.ReturnValue = CSng(ModConst.ACI_FrameMinAllowedOppForce)
            Case ACI_Message_Box.ACIMsgBox.CompanyList.Neuman_Esser, ACI_Message_Box.ACIMsgBox.CompanyList.Thyssenkrupp
                ucMinAllowOppForce.ReturnValue = 20
            Case Else
                ucMinAllowOppForce.ReturnValue = 3
        End Select

        ' The value is assigned before the check, so for an empty entry the box still carries
        ' 99999 as ReturnValue while its text reads N/A.
        ucMaxStgDeltaPress.ReturnValue = CSng(ModConst.StageInfo(1, 134))
        If ModConst.StageInfo(1, 134) = 99999 Then 'No data entered
            ucMaxStgDeltaPress.ActualText = "N/A"
        End If

        ucMinCompRatio.ReturnValue = CSng(ModConst.ACI_AbsMinRatio)
        ucMaxCompRatio.ReturnValue = CSng(ModConst.ACI_AbsMaxRatio)
        ucMaxLoadPerThrow.ReturnValue = CSng(ModConst.ACI_FrameBHPLimitPerThrow)
        ' Here only values above 99999 are treated as empty; exactly 99999 is shown as a number.
        If ModConst.ACI_FrameBHPLimitPerThrow > 99999 Then 'No data entered
            ucMaxLoadPerThrow.ActualText = "N/A"
        End If

        'Load Step Restrictions
        Dim tmp_rest As String = ""
        ' Builds a comma-separated list: RPM constraints count when the flag is non-zero, PT
        ' constraints when it is true, and LS Bounding is added at most once.
        If Not ModConst.ACI_RPMConstraintsInUse = 0 Then tmp_rest += "RPM Constraints, "
        If ModConst.ACI_PTConstraintsInUse Then tmp_rest += "PT Constraints, "
        For i = 1 To ModConst.NumberOfLoadSteps
            ' A load step whose first bounding entry differs from -2000000000.0 marks bounding as
            ' present, and Exit For stops after the first such step so the phrase is not repeated.
            If Not ModConst.ACI_LSBounding(i, 1) = -2000000000.0 Then
                tmp_rest += "LS Bounding, "
                Exit For
            End If
        Next
        If Not tmp_rest = "" Then
            ' E.g. "RPM Constraints, LS Bounding, " has its trailing two characters trimmed to
            ' "RPM Constraints, LS Bounding".
            tmp_rest = tmp_rest.Substring(0, tmp_rest.Length - 2)  'Remove last ", "
            lblLSRestrictions.Text = tmp_rest
        Else
            lblLSRestrictions.Text = "None"
        End If

        ' Cooler flow entries 1 to 5 go to the between-stage boxes in order and entry 0 to
        ' ucMaxFlowAC; a zero value shows N/A instead of a number.
        ucMaxStgFlow12.ReturnValue = CSng(ModConst.ACI_MaxCoolerFlow(1))
        If ucMaxStgFlow12.ReturnValue = 0 Then ucMaxStgFlow12.ActualText = "N/A"
        ucMaxStgFlow23.ReturnValue = CSng(ModConst.ACI_MaxCoolerFlow(2))
        If ucMaxStgFlow23.ReturnValue = 0 Then ucMaxStgFlow23.ActualText = "N/A"
        ucMaxStgFlow34.ReturnValue = CSng(ModConst.ACI_MaxCoolerFlow(3))
        If ucMaxStgFlow34.ReturnValue = 0 Then ucMaxStgFlow34.ActualText = "N/A"
        ucMaxStgFlow45.ReturnValue = CSng(ModConst.ACI_MaxCoolerFlow(4))
        If ucMaxStgFlow45.ReturnValue = 0 Then ucMaxStgFlow45.ActualText = "N/A"
        ucMaxStgFlow56.ReturnValue = CSng(ModConst.ACI_MaxCoolerFlow(5))
        If ucMaxStgFlow56.ReturnValue = 0 Then ucMaxStgFlow56.ActualText = "N/A"
        ucMaxFlowAC.ReturnValue = CSng(ModConst.ACI_MaxCoolerFlow(0))
        If ucMaxFlowAC.ReturnValue = 0 Then ucMaxFlowAC.ActualText = "N/A"

        'Lubed Service
        Dim tmp_lub = ""
        ' First pass: if every cylinder that is not omitted has a factor of exactly 1.0, the
        ' estimate is Likely Lubed; with no cylinders, or all omitted, the flag stays True and the
        ' result is also Likely Lubed.
        Dim allNonLube As Boolean = True
        For i = 1 To ModConst.NumberOfCylinders
            If Not ModConst.ACI_CylindersNonLunbeFactor(i) = 1.0 And Not ModConst.ACI_CylindersOmitted(i) Then
                allNonLube = False
                Exit For
            End If
        Next
        If allNonLube Then lblLubedServiceEst.Text = "Likely Lubed"

        'Check if any cylinders that are not omitted have a non-lube factor of 1
        If Not allNonLube Then
            ' Second pass runs only when the first found a factor other than 1.0: no remaining 1.0
            ' factor gives Likely Non-lubed, a mix such as 1.0 and 0.8 gives Unknown.
            allNonLube = True
            For i = 1 To ModConst.NumberOfCylinders
                If ModConst.ACI_CylindersNonLunbeFactor(i) = 1.0 And Not ModConst.ACI_CylindersOmitted(i) Then
                    allNonLube = False
                    Exit For
                End If
            Next
            If allNonLube Then
                lblLubedServiceEst.Text = "Likely Non-lubed"
            Else
                lblLubedServiceEst.Text = "Unknown"
            End If
        End If

        ' Must come after every box and label above is set, because the tooltip text is read from
        ' their current display text.
        SetLimitHeadingTips()

        ' Only clears the local reference; the kernel itself stays in PlotHelpers.Kernel.
        ModConst = Nothing

    End Sub

    ''' <summary>
    ''' Double-clicking a heading copies its tooltip, the limits shown under it in their units.
    ''' </summary>
    Private Sub SetLimitHeadingTips()
        ' Arguments alternate caption label then value control, and that order sets the line order
        ' in the tooltip; the first group covers the frame limits and the second the load step and
        ' cooler limits.
        ToolTip1.SetToolTip(Label11, LimitsText(Label36, ucMinSuctVE, Label37, ucMinDischVE, Label34, ucMaxTd, Label35, ucMinDegPinRev, Label38, ucMinAllowOppForce,
                                                Label40, ucMaxStgDeltaPress, Label41, ucMinCompRatio, Label42, ucMaxCompRatio, Label48, ucMaxLoadPerThrow))
        ToolTip1.SetToolTip(Label16, LimitsText(Label49, lblLSRestrictions, Label51, ucMaxStgFlow12, Label52, ucMaxStgFlow23, Label53, ucMaxStgFlow34,
                                                Label54, ucMaxStgFlow45, Label55, ucMaxStgFlow56, Label56, ucMaxFlowAC, Label57, lblLubedServiceEst))
    End Sub

    ''' <summary>
    ''' One line per caption and the value beside it, e.g. "Min Suction VE: 15.00 %". A value box
    ''' adds its unit unless it hides it.
    ''' </summary>
    Private Function LimitsText(ParamArray captionsAndValues() As Control) As String
        LimitsText = ""
        ' Walks the arguments two at a time, so the count must be even or the i + 1 lookup runs
        ' past the end.
        For i As Integer = 0 To captionsAndValues.Length - 1 Step 2
            Dim box = TryCast(captionsAndValues(i + 1), UnitConversion.UnitConvert)
            ' A plain control contributes its Text; a unit box contributes ActualText plus a space
            ' and its unit, except when the unit side is hidden or the text is not numeric, so
            ' "N/A" gets no unit.
            LimitsText &= captionsAndValues(i).Text & ": " & If(box Is Nothing, captionsAndValues(i + 1).Text, box.ActualText & If(box.HideRightSide Or Not IsNumeric(box.ActualText), "", " " & box.DisplayUnit)) & vbCrLf
        Next
    End Function

#End Region

    ''' <summary>
    ''' Restoring the saved value at load changes the checkbox and raises this handler, which writes
    ''' the same value back and sets the updater mode.
    ''' </summary>
    Private Sub SaveAutoUpdateSetting(sender As Object, e As EventArgs) Handles mnuAutoUpdate.CheckedChanged

        Dim Rststry As RegistryKey
        ' Opened writable; OpenSubKey returns Nothing if the key is absent, so the key must
        ' already exist.
        Rststry = Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\", True)
        Rststry.SetValue("AutoUpdate", mnuAutoUpdate.Checked)

        If mnuAutoUpdate.Checked Then
            AutomaticUpdater1.UpdateType = wyDay.Controls.UpdateType.Automatic
        Else
            AutomaticUpdater1.UpdateType = wyDay.Controls.UpdateType.DoNothing
        End If

        Rststry.Close()

    End Sub

#Region "Advertising"

    ''' <summary>
    ''' Builds the advert database password from digit groups: each three characters form one group,
    ''' a trailing "x" means only the first two digits count, the number is lowered by one and
    ''' turned into a character; e.g. "66x" gives 65, which is "A". The text length must be a
    ''' multiple of three.
    ''' </summary>
    Public Function BuildPasswordFromEncodedText() As String

        'The password is stored as groups of character codes, a two digit code is followed by an "x"
        Dim FromPass As String = "ENCODED-PASSWORD-PLACEHOLDER"

        Dim Sub_Item() As String = New String(3) {}
        Dim NewPass As String = ""

        For i As Integer = 0 To FromPass.Length - 1 Step 3

            'Find Chars sets of three characters
            Sub_Item(0) = FromPass(i)
            Sub_Item(1) = FromPass(i + 1)
            Sub_Item(2) = FromPass(i + 2)

            Dim sb As String
            If Sub_Item(2) = "x" Then
                'Remove last character
                sb = Sub_Item(0) & Sub_Item(1)
            Else
                'Full three character keep all three characters
                sb = Sub_Item(0) & Sub_Item(1) & Sub_Item(2)
            End If

            'Get Integer value
            Dim Itm As Integer = CInt(sb)

            'Remove addition shift to get back to real character code
            Itm -= 1

            'Convert the Chr Code to a char and add to the NewPass
            NewPass += ChrW(Itm)

        Next

        Return NewPass

    End Function

    ''' <summary>
    ''' Fills _binCounts: slots 1 to iMaxAd hold advert numbers, later slots up to ColumnPadding
    ''' hold multiples of 100, and the slots are then swapped at random.
    ''' </summary>
    Private Sub ShuffleRandomOrder()

        Dim i, iCountInSet, iNextCount As Integer
        Dim NxtNum As Random
        Const NumOfSets As Integer = 10
        Dim SetCount(10) As Boolean 'For random selection, becomes true when an ad is selected

        ' Seeding from the current millisecond allows only 1000 different sequences.
        NxtNum = New Random(DateTime.Now.Millisecond) 'Set up random number generator.

        For i = 1 To iMaxAd
            _binCounts(i) = i
        Next

        ' Each extra slot tries up to 100 draws for a set number from 1 to 10 not used yet; if all
        ' draws hit used numbers, the last draw is kept anyway. A draw of 3 stores 300.
        For i = iMaxAd + 1 To ColumnPadding
            'Select random number between 1 and NumOfSets
            iCountInSet = 1
            Do
                'Find next number
                iNextCount = NxtNum.Next(1, NumOfSets + 1)
                If SetCount(iNextCount) = False Then
                    SetCount(iNextCount) = True
                    Exit Do
                End If
                iCountInSet += 1
            Loop While iCountInSet <= 100
            _binCounts(i) = iNextCount * 100
        Next

        Dim intNum, iTemp As Integer

        'Sort the list into random order
        'Swap each member with a randomly selected member between 1 and NumOfSets
        'that is not at the current position.
        i = 1
        ' Each slot from 1 to ColumnPadding is swapped with a random slot from 1 to NumOfSets
        ' other than itself; for slots above 10 any draw differs, so the swap partner is always
        ' one of the first ten slots.
        Do

            'Pick a random number other than the current position
            iCountInSet = 1
            Do
                intNum = NxtNum.Next(1, NumOfSets + 1)
                If intNum <> i Then Exit Do

                iCountInSet += 1
            Loop While iCountInSet <= 100

            'swap numbers
            iTemp = _binCounts(i)
            _binCounts(i) = _binCounts(intNum)
            _binCounts(intNum) = iTemp

            i += 1
        Loop While i <= ColumnPadding

    End Sub

#End Region

#Region "Form Open Events"

    ''' <summary>
    ''' Order matters here: the ads and the performance grid are set up first; everything else, from
    ''' the kernel license through showing the form, runs only when the updater is not closing the
    ''' program to install.
    ''' </summary>
    Private Sub InitializeMainForm(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The height test below uses 95% of the minimum, 0.95 × 865 = 821.75, so a working area
        ' 820 pixels high already triggers scaling.
        Dim screenWidthMin = 972, screenHeightMin = 865
        Dim KrusInUse(10) As Boolean

        Dim NL As New NLicense("YOUR-NEVRON-LICENSE-KEY")
        NLicenseManager.Instance.SetLicense(NL)
        NLicenseManager.Instance.LockLicense = True

        Dim da As SQLiteDataAdapter
        Dim sql As String
        Dim ds As New DataSet

        PlotHelpers.ProgramFolder = My.Application.Info.DirectoryPath & "\"
        Dim srtCommonAppPathAci As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\ACI\eRCM Viewer\"

        ' Parenting the panel to the picture box lets its transparent background show the advert
        ' image; its top edge is placed so it sits flush with the bottom-left corner.
        Me.pnlAdButtons.Parent = Me.AdsPictureBox
        'Move buttons to the lower left corner of the ad
        Me.pnlAdButtons.Location = New Point(0, AdsPictureBox.Height - pnlAdButtons.Height)
        Me.pnlAdButtons.BackColor = Color.Transparent

        'Load Advertisement
        Try
            ' The password must be set before Open; any failure in this block leaves the ad timer
            ' off and disables the ad buttons.
            _database = New SQLiteConnection("Data Source=" & PlotHelpers.ProgramFolder & "AdsDb.db;Version=3;")
            _database.SetPassword(BuildPasswordFromEncodedText())
            _database.Open()

            sql = "SELECT * FROM Ads"
            da = New SQLiteDataAdapter(sql, _database)
            da.Fill(ds)
            _database.Close()
            ' The row count feeds ShuffleRandomOrder, and iAdIndex starts at 1 to match the
            ' 1-based _binCounts slots.
            iMaxAd = ds.Tables(0).Rows.Count
            ShuffleRandomOrder()
            iAdIndex = 1
            LoadAd()
            timerAds.Enabled = True
        Catch ex As Exception
            'Advertisement database could not be read
            Me.pnlAdButtons.Enabled = False
        End Try

        'Set up performance adjustments data
        With gridPerfErrors
            'Add number of rows needed
            .Rows.Add(8)

            'Add row headers in the first column
            .Item(0, 0).Value = "High Pd"
            .Item(0, 1).Value = "High Td"
            .Item(0, 2).Value = "Low VE"
            .Item(0, 3).Value = "Low PR"
            .Item(0, 4).Value = "High PR"
            .Item(0, 5).Value = "Rod Load"
            .Item(0, 6).Value = "Pin Lube"
            .Item(0, 7).Value = "Other"

            'Set the widths of the first two columns as a share of the total width
            .Columns.Item(0).Width = CInt(0.28 * .Width)
            ' 28% plus 70% leaves 2% of the width unused, which keeps the two columns inside the
            ' grid.
            .Columns.Item(1).Width = CInt(0.7 * .Width)

            'Set the height of the last row to 31% of the total grid height
            .Rows.Item(7).Height = CInt(0.31 * .Height)

            .ClearSelection()

        End With

        ' Created here but only used inside the block below, where it is shown at zero opacity and
        ' closed at once.
        Dim FirstLoad As New SplashForm() 'Used to force the form to load while the splash screen is displayed

        ' ClosingForInstall is true when the updater is shutting the program down for an install,
        ' and then no kernel or settings setup is done.
        If Not AutomaticUpdater1.ClosingForInstall Then

            'License the calculation kernel
            eRCM_KernelControl.SetLicense(EncodedPayload)

            PlotHelpers.Kernel = New eRCM_KernelControl()

            ACI_Message_Box.ACIMsgBox.SetCompany(ACI_Message_Box.ACIMsgBox.CompanyList.ACI)

            _defaultCaption = Me.Text
            Dim rststry As RegistryKey
            rststry = Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\")
            Dim TestAccept = rststry.GetValue("LicenseAccept")
            ' The license dialog is shown modally unless the stored LicenseAccept value equals
            ' "1".
            If Not Equals(rststry.GetValue("LicenseAccept"), "1") Then
                Dim F1 As New LicenseForm()
                F1.ShowDialog(Me)
            End If

            InitializeDataArrays()

            ' A nowyupdate.txt file beside the executable switches all updating off; otherwise the
            ' saved auto-update choice is restored, defaulting to False.
            If IO.File.Exists(My.Application.Info.DirectoryPath & "\nowyupdate.txt") Then
                'Disables the update menu when file is present in eRCM Program Files folder.
                Me.mnuUpdate.Enabled = False
                AutomaticUpdater1.UpdateType = wyDay.Controls.UpdateType.DoNothing
                AutomaticUpdater1.Visible = False
                AutomaticUpdater1.Enabled = False
                AutomaticUpdater1.KeepHidden = True
            Else
                'Restore the saved auto update setting
                mnuAutoUpdate.Checked = CBool(rststry.GetValue("AutoUpdate", False))
            End If
            rststry.Close()

            InitializeGrids()

            PlotHelpers.Kernel.ACI_Only(17.58177)
            PlotHelpers.Kernel.ACI_SetPinRevUserDegree(5)
            PlotHelpers.Kernel.ACI_IseRCMHost(True)

            PlotHelpers.LoadStepCount = 2

            ' Set before the recent lists, logo, templates and unit settings are loaded, and not
            ' cleared anywhere in this method.
            _isLoading = True
            LoadRecentFiles()
            LoadRecentPlaces()
            LoadReportLogo()
            LoadReportTemplates()
            LoadUnitSettings()

            'Create picture box bitmap
            N90CurvePic = New Bitmap(pbCurves.Width, pbCurves.Height)
            pbCurves.Image = N90CurvePic
            _curveGraphics = Graphics.FromImage(N90CurvePic)
            _curveGraphics.Clear(Color.White)
            _curveGraphics.SmoothingMode = SmoothingMode.HighQuality
            _curveGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            _curveGraphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

            PlotHelpers.DrawScaledGrid(pbCurves, _curveGraphics, _gridPen, 5, 5, 25, 25)
            PlotHelpers.SetDoubleBuffered(gridStages, True)
            PlotHelpers.SetDoubleBuffered(gridThrows, True)
            PlotHelpers.SetDoubleBuffered(gridCylinders, True)

            mnuMapsTables.Enabled = False

            mnuLSSelectionManual.Checked = True
            mnuSimpleLSList.Checked = True

            _isReportEnabled = True
            'Set PDF Library for reporting
            PDFTech.PDFDocument.License = "YOUR-PDFTECH-LICENSE-KEY"

            SubSystems.RP.Rpn.RpsSetLicenseInfo("YOUR-RP-LICENSE-KEY", "YOUR-RP-LICENSE-ID", "YOUR-COMPANY-NAME")

            PlotHelpers.RpnEngine = New SubSystems.RP.Rpn()

            ' Showing at zero opacity and closing at once makes the form load during start-up
            ' without it appearing on screen.
            FirstLoad.Opacity = 0
            'Activate the screen and close to force load on start
            FirstLoad.Show()
            FirstLoad.Close()

            PlotHelpers.Options.SeriesId = 0
            PlotHelpers.Options.SortOrder = 6
            PlotHelpers.Options.IsEnabled = True
            PlotHelpers.Options.Title = ""
            PlotHelpers.Options.Subtitle = ""

            ' -999999 is written into the line style, width, marker size, threshold and every X
            ' and Y point, so all these options share one unset value.
            PlotHelpers.Options.LineStyle = -999999
            PlotHelpers.Options.ShowMarkers = False

            PlotHelpers.Options.LineColor = System.Drawing.Color.Black
            PlotHelpers.Options.IsStageSeries = False

            PlotHelpers.Options.IsRatedMark = False
            PlotHelpers.Options.ShowOutline = False
            PlotHelpers.Options.Tension = 0.1

            PlotHelpers.Options.LineWidth = -999999
            PlotHelpers.Options.MarkerSize = -999999
            PlotHelpers.Options.Threshold = -999999

            PlotHelpers.Options.IsVisible = False

            For n As Integer = 0 To PlotHelpers.Options.XValues.GetUpperBound(0)

                PlotHelpers.Options.XValues(n) = -999999
                PlotHelpers.Options.YValues(n) = -999999

            Next

            'Open default settings
            If TryLoadCommandLineFile(".rvf", "eRCM Viewer", False) = False Then
                TryLoadCommandLineFile(".rvf2", "eRCM Viewer", True)
            End If

            'Center curves window on the current location
            _curveMarkerPoint.X = CInt(pbCurves.Location.X + pbCurves.Width / 2)
            _curveMarkerPoint.Y = pbCurves.Location.Y
            _lastMousePoint.X = pbCurves.Location.X
            _lastMousePoint.Y = CInt(pbCurves.Location.Y + pbCurves.Height / 2)

            'Give increments box focus when opening a Load Step Combo box. Otherwise when you click on an increment the first box gets the focus and pops the increments up again.
            cmbIncrements.Focus()
            'Set focus on the Max Load Change Text Box
            cmbMaxLoadChng.Focus()
            'Set Focus on the first Operating Condition
            ucOptCond0.Focus()

            ' Each Focus call replaces the one before, so after these three the focus ends on
            ' ucOptCond0.
            SetMonitoringEnabled(False)
            LayoutHelper.SetResizableStyle(Me) 'remove maximize button etc by changing window style via API call.
            Dim scaleFactor As Single

            'Screen size check
            If Screen.PrimaryScreen.WorkingArea.Width < screenWidthMin Or
                Screen.PrimaryScreen.WorkingArea.Height < 0.95 * screenHeightMin Then

                ' The saved factor defaults to 0.75; a value matching none of the five menu
                ' choices checks no item but is still applied to the window.
                Me.mnuResizeWindow.Visible = True
                Dim rststr As RegistryKey
                rststr = Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\")
                scaleFactor = CType(rststr.GetValue("ForceScaleFactor", 0.75), Single)
                Select Case scaleFactor

                    Case 0.75F
                        mnuWindowSize0.Checked = True
                    Case 0.88F
                        mnuWindowSize1.Checked = True
                    Case 1.0F
                        mnuWindowSize2.Checked = True
                    Case 1.25F
                        mnuWindowSize3.Checked = True
                    Case 1.5F
                        mnuWindowSize4.Checked = True
                End Select
                rststr.Close()
                LayoutHelper.ScaleWindow(Me, scaleFactor)
                Me.MaximizeBox = False
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            Else
                ' A working area at least as large as the minimum leaves the window at its normal
                ' size, with no scaling.
                Me.AutoSize = False
            End If

            Me.Opacity = 1 'Show form

            'Close the splash screen
            My.Forms.SplashForm.Close()

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Unchecks every size item, checks the clicked one, maps its name to a factor (e.g.
    ''' mnuWindowSize1 gives 0.88), saves the factor so the next start uses it, and rescales the
    ''' window.
    ''' </summary>
    Private Sub OnWindowSizeMenuClick(sender As Object, e As EventArgs) Handles mnuWindowSize0.Click, mnuWindowSize1.Click, mnuWindowSize2.Click, mnuWindowSize3.Click, mnuWindowSize4.Click

        Dim scaleFactor As Single
        Dim msg As New ACI_Message_Box.ACIMsgBox()
        Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Dim itemName As String = menuItem.Name

        mnuWindowSize0.Checked = False
        mnuWindowSize1.Checked = False
        mnuWindowSize2.Checked = False
        mnuWindowSize3.Checked = False
        mnuWindowSize4.Checked = False
        menuItem.Checked = True

        Select Case itemName
            Case "mnuWindowSize0"
                scaleFactor = 0.75F
            Case "mnuWindowSize1"
                scaleFactor = 0.88F
            Case "mnuWindowSize2"
                scaleFactor = 1.0F
            Case "mnuWindowSize3"
                scaleFactor = 1.25F
            Case "mnuWindowSize4"
                scaleFactor = 1.5F
        End Select

        'Save the selected window size
        Dim rststry As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\ACI's eRCM Viewer\", True)
        rststry.SetValue("ForceScaleFactor", scaleFactor)
        rststry.Close()

        LayoutHelper.ScaleWindow(Me, scaleFactor)

    End Sub

    Private Function IsAnotherInstanceRunning() As Boolean

        ' The list includes the current process, so more than one entry means another copy with
        ' the same process name is running.
        If Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName).Length > 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub OnBeforeUpdate(sender As Object, e As wyDay.Controls.BeforeArgs) Handles AutomaticUpdater1.BeforeDownloading

        If IsAnotherInstanceRunning() Then
            Dim msg As New ACI_Message_Box.ACIMsgBox()
            ' Choosing No cancels the download; with no other copy running, or on Yes, the update
            ' proceeds.
            If msg.Display("Make sure to SAVE and CLOSE any other open copies of this software prior to updating this software. Continue?",
                           MsgBoxStyle.YesNo, "eRCM Viewer",
                           PlotHelpers.LocalizedText.GetString("sYes"),
                           PlotHelpers.LocalizedText.GetString("sNo"),
                           "", Nothing, Nothing) = MsgBoxResult.No Then
                AutomaticUpdater1.Cancel()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Templates go into ReportTemplates by fixed slot: 0 load-step, 1 point, 2 thumbnail, 3
    ''' automation. If any one file fails, all four slots are reset to "", even ones already
    ''' read, so the slots are either all loaded or all empty.
    ''' </summary>
    Private Sub LoadReportTemplates()

        ' ProgramFolder must be set before this runs, which the load handler does first;
        ' FileShare.Read lets other readers keep the files open.
        Try
            Using reader As New StreamReader(File.Open(PlotHelpers.ProgramFolder & "LSRptTemplate.rtf", FileMode.Open, FileAccess.Read, FileShare.Read))
                PlotHelpers.ReportTemplates(0) = reader.ReadToEnd()
            End Using
            Using reader As New StreamReader(File.Open(PlotHelpers.ProgramFolder & "PointRptTemplate.rtf", FileMode.Open, FileAccess.Read, FileShare.Read))
                PlotHelpers.ReportTemplates(1) = reader.ReadToEnd()
            End Using
            Using reader As New StreamReader(File.Open(PlotHelpers.ProgramFolder & "ThumbnailRptTemplate.rtf", FileMode.Open, FileAccess.Read, FileShare.Read))
                PlotHelpers.ReportTemplates(2) = reader.ReadToEnd()
            End Using
            Using reader As New StreamReader(File.Open(PlotHelpers.ProgramFolder & "AutomationRptTemplate.rtf", FileMode.Open, FileAccess.Read, FileShare.Read))
                PlotHelpers.ReportTemplates(3) = reader.ReadToEnd()
            End Using
        Catch ex As Exception
            Dim msg As New ACI_Message_Box.ACIMsgBox()
            PlotHelpers.ReportTemplates(0) = ""
            PlotHelpers.ReportTemplates(1) = ""
            PlotHelpers.ReportTemplates(2) = ""
            PlotHelpers.ReportTemplates(3) = ""
            msg.Display("Cannot find or open report template files.", MsgBoxStyle.OkOnly, "eRCM Viewer", "",
                        PlotHelpers.LocalizedText.GetString("sOk"), "", Nothing, Nothing)
        End Try

    End Sub

End Class
