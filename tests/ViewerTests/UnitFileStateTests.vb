''' <summary>
''' Checks state that reaches the main window from outside the form: OPC tag values driving the
''' selected load step and the load display, a locked file copy with a verifier note turning the
''' maps menu off, and a stored language setting choosing the UI culture at start. Each test changes
''' shared state, such as the tag file, PlotHelpers.Report, a temporary copy, the thread culture or
''' a registry value. Each one deletes or restores that state at its end, because the tests share
''' one kernel and run one at a time.
''' </summary>
Public Class UnitFileStateTests

    <Fact>
    Public Sub OpcLoadStepOneSelectsTheFirstLoadStepAndAZeroLoadShowsAsZero()
        Dim tagFile As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(tagFile, {"Unit1.LoadStep = 1", "Unit1.Load = 500"})
        OpcServer.TagFile = tagFile
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, ExampleUnit())
            ' Starting on the third step makes the move to index 0 visible once the tag reports
            ' load step 1.
            form.lstLoadSteps.SelectedIndex = 2
            ' The report settings carry the OPC server name and tag names: FormatText names the
            ' load-step tag and PrefixText names the load tag.
            ERCMViewer.PlotHelpers.Report.Name = OpcServer.ServerName
            ERCMViewer.PlotHelpers.Report.Labels.FormatText = "Unit1.LoadStep"
            ERCMViewer.PlotHelpers.Report.Labels.PrefixText = "Unit1.Load"
            ERCMViewer.PlotHelpers.Report.Labels.FooterText = "1000"
            form.mnuActivateMonitoring.PerformClick()
            ' OnTick is protected on Timer, so it is invoked directly to run one poll without
            ' waiting for the interval.
            GetType(Timer).GetMethod("OnTick", Flags).Invoke(form.timerOPC, {EventArgs.Empty})
            Assert.Equal(0, form.lstLoadSteps.SelectedIndex)
            ' A tag that reads exactly zero is a value too, not an unset slot.
            IO.File.WriteAllLines(tagFile, {"Unit1.LoadStep = 1", "Unit1.Load = 0"})
            GetType(Timer).GetMethod("OnTick", Flags).Invoke(form.timerOPC, {EventArgs.Empty})
            Assert.Equal(0.0F, form.ucLoadInfo0.DisplayValue)
            ' Clicking the menu a second time turns monitoring off before the form is disposed.
            form.mnuActivateMonitoring.PerformClick()
        End Using
        ERCMViewer.PlotHelpers.Report = Nothing
        IO.File.Delete(tagFile)
    End Sub

    <Fact>
    Public Sub LockedCopyWithVerifierNoteOpensWithMapsOffAndTheNote()
        Dim copy As String = IO.Path.Combine(IO.Path.GetTempPath(), "LockedUnit.rvf")
        ' The copy is locked, and a VerifierNote line is added right after the Locked entry,
        ' joined with a line feed.
        IO.File.WriteAllText(copy, IO.File.ReadAllText(ExampleUnit()).Replace("Locked=0", "Locked=1" & vbLf & "VerifierNote=Checked by R. Roe"))
        Using form As New ERCMViewer.MainForm()
            OpenInMainForm(form, copy)
            Assert.False(form.mnuMapsTables.Enabled)
            Assert.Equal("Checked by R. Roe", GetType(ERCMViewer.MainForm).GetField("strLoadCurveVerified", Flags).GetValue(form))
            ' Reopening the unlocked example in the same form turns the maps menu back on, so the
            ' locked state does not persist between files.
            OpenInMainForm(form, ExampleUnit())
            Assert.True(form.mnuMapsTables.Enabled)
        End Using
        IO.File.Delete(copy)
    End Sub

    <Fact>
    Public Sub StartSetsTheUICultureFromTheStoredLanguage()
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
        ' Starting from the invariant culture ensures the asserted "en" comes from the startup
        ' code.
        Threading.Thread.CurrentThread.CurrentUICulture = Globalization.CultureInfo.InvariantCulture
        Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ACI's eRCM Viewer\")
            key.SetValue("Language", "en")
            ' MyApplication_Startup is private and is called through reflection with null
            ' arguments. It reads Language from the same registry key set just above.
            GetType(ERCMViewer.My.MyApplication).GetMethod("MyApplication_Startup", Flags).Invoke(New ERCMViewer.My.MyApplication(), {Nothing, Nothing})
            key.DeleteValue("Language")
        End Using
        Assert.Equal("en", Threading.Thread.CurrentThread.CurrentUICulture.Name)
        Threading.Thread.CurrentThread.CurrentUICulture = culture
    End Sub

End Class
