' Fills the report placeholders for one compressor throw inside a text string that carries RTF
' control words. Values come from the kernel's throw and cylinder tables (through
' PlotHelpers.Kernel) and from the gridCylinders and gridThrows grids. The grids must already hold
' computed results, because several values are copied from their cells, along with their red
' highlighting. Each token such as "[H2BORE]" is found from FroIdx onward and swapped in place for
' its text. The caller sees the edited string through the ByRef WtStr.
Imports System.Drawing.Printing
Imports System.ComponentModel.Design
Imports System.Runtime.Serialization.Formatters.Binary
Imports Microsoft.Win32
Imports ACI_Message_Box
Imports Nevron.Chart.WinForm
Imports Nevron.Chart
Imports eRCM_Kernel

Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' ThrowNum is one-based and FroIdx is where each token search begins, so only the first copy
    ''' of a token at or after FroIdx is replaced. A throw that is N/A or blank still gets its MODE
    ''' token filled, but every data token becomes an empty string.
    ''' </summary>
    Private Sub FillThrowPlaceholders(ByVal ThrowNum As Integer, ByVal FroIdx As Integer, ByRef WtStr As String)
        Dim tmpStr As String, Start As Integer
        Dim Temp As Integer
        Dim Test As String
        Dim ThrowIsNA As Boolean
        Dim ThrowIsBlank As Boolean
        Dim iHE As Integer

        With PlotHelpers.Kernel

            ' These hold the kernel cylinder indices used for the head-end (H) tokens and
            ' crank-end (C) tokens below, and they also pick which gridCylinders rows are read.
            Dim HEcomparison As Integer
            Dim CEcomparison As Integer

            'Throw Config
            HEcomparison = .ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowHECylIdx)
            CEcomparison = .ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowCECylIdx)

            ' The indices are swapped so the larger one drives the H tokens. For example,
            ' ThrowHECylIdx 1 and ThrowCECylIdx 3 give HEcomparison 3 and CEcomparison 1.
            If HEcomparison < CEcomparison Then
                CEcomparison = .ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowHECylIdx)
                HEcomparison = .ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowCECylIdx)
            End If
            ' If either index is zero, both fall back to the throw number itself, so both sides
            ' then read the same cylinder.
            If HEcomparison = 0 Or CEcomparison = 0 Then
                HEcomparison = ThrowNum
                CEcomparison = ThrowNum
            End If

            ' A throw past NumberOfThrows is both N/A and blank. The kernel's left-blank flag
            ' makes it blank only, so its MODE shows "BLANK" rather than "N/A".
            If ThrowNum > .NumberOfThrows Then ThrowIsNA = True : ThrowIsBlank = True
            If .ACI_ThrowLeftBlank(ThrowNum) = True Then ThrowIsBlank = True
            If ThrowIsNA = True Then
                tmpStr = "N/A"
            ElseIf ThrowIsBlank = True Then
                tmpStr = "BLANK"
            ElseIf (CLng(.HECylinderInfo(.ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowHECylIdx), CEngine.CylinderInfo.CylUseVES)) And (Not CLng(.CECylinderInfo(.ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowCECylIdx), CEngine.CylinderInfo.CylUseVES)))) Then
                tmpStr = "SAHE"
            ElseIf ((Not CLng(.HECylinderInfo(.ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowHECylIdx), CEngine.CylinderInfo.CylUseVES))) And CLng(.CECylinderInfo(.ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowCECylIdx), CEngine.CylinderInfo.CylUseVES))) Then
                tmpStr = "SACE"
            ElseIf CLng(.HECylinderInfo(.ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowHECylIdx), CEngine.CylinderInfo.CylUseVES)) And CLng(.CECylinderInfo(.ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowCECylIdx), CEngine.CylinderInfo.CylUseVES)) Then
                ' When both ends are active, different HE and CE cylinder indices mean Tandem, and
                ' equal indices mean a double-acting cylinder. Because of the zero fallback above,
                ' a zero index always lands on "D/A Cyl".
                If HEcomparison <> CEcomparison Then tmpStr = "Tandem" Else tmpStr = "D/A Cyl"

            Else
                tmpStr = "Deact Cyl."
            End If
            ' Every token uses the same replace pattern. A match at index 0 is not treated as
            ' found, and the Else branch only resets Start, which nothing reads afterwards.
            Test = "[" & ThrowNum & "MODE]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            'End of Throw Config
            'Start Data Write
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = "Stage-" & .HECylinderInfo(HEcomparison, eRCM_Kernel.CEngine.CylinderInfo.CylStage)
            Test = "[H" & ThrowNum & "STG]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            ' The bore is stored in inches and converted to the user's length unit. It is shown
            ' with three decimals and at least one integer digit, so 5.5 becomes "5.500".
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = Format(ucFlow.Convert(.HECylinderInfo(HEcomparison, eRCM_Kernel.CEngine.CylinderInfo.CylBore), UnitConversion.UnitTypeEnum.TypeDistance, "in", PlotHelpers.LengthUnit), "######0.000")
            Test = "[H" & ThrowNum & "BORE]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            ' The MWP is converted from psiG into the selected pressure unit and shown with two
            ' decimals.
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = Format(ucFlow.Convert(.HECylinderInfo(HEcomparison, eRCM_Kernel.CEngine.CylinderInfo.CylMWP), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "##########0.00")
            Test = "[H" & ThrowNum & "MWP]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            ' The tail value goes through the same inch-to-length conversion and three-decimal
            ' format as the bore.
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = Format(ucFlow.Convert(.HECylinderInfo(HEcomparison, eRCM_Kernel.CEngine.CylinderInfo.CylTailArea), UnitConversion.UnitTypeEnum.TypeDistance, "in", PlotHelpers.LengthUnit), "######0.000")
            Test = "[H" & ThrowNum & "TAIL]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            ' Finds the first gridCylinders row whose column 0 contains text such as "3-HE". If no
            ' row matches, iHE stays 0, so the first row is read.
            Temp = gridCylinders.RowCount - 1
            For i As Integer = 0 To Temp

                If gridCylinders.Item(0, i).Value.ToString.Contains(HEcomparison & "-HE") Then
                    iHE = i
                    Exit For

                End If
            Next

            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                ' CTD is copied from column 4. A red cell is wrapped in RTF bold, underline and
                ' italic with colour-table entry 6, and the trailing codes restore colour 1.
                tmpStr = gridCylinders.Item(4, iHE).Value
                If gridCylinders.Item(4, iHE).Style.ForeColor = Drawing.Color.Red Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            Test = "[H" & ThrowNum & "CTD]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            'CTD

            Dim ucPerfVar As UnitConversion.UnitConvert

            ' The performance-variable control is looked up by name with the HE cylinder index
            ' appended, for example "ucPerfVarDevice3".
            ucPerfVar = PlotHelpers.FindControlByName(TabPage9, "ucPerfVarDevice" & HEcomparison)
            ' The value is shown only when the kernel reports a VVP on that cylinder and the
            ' control's Tag is "0". It then appears as the stroke value in percent and in turns,
            ' such as "12.50 : 4.0"; otherwise the text is "N/A".
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = If(.VVPpresent(HEcomparison) And (ucPerfVar.Tag.ToString = "0"), Format(ucPerfVar.Convert(ucPerfVar.ReturnValue, UnitConversion.UnitTypeEnum.TypeStroke, "in", "%"), "#####0.00") & " : " & Format(ucPerfVar.Convert(ucPerfVar.ReturnValue, UnitConversion.UnitTypeEnum.TypeStroke, "in", "turns"), "####0.0"), "N/A")
            Test = "[H" & ThrowNum & "CHVVP]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            'CHVVP

            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                ' Column 9 is copied with its percent sign stripped, so "14.2%" becomes "14.2".
                tmpStr = gridCylinders.Item(9, iHE).Value
                tmpStr = tmpStr.Replace("%", "")
            End If
            Test = "[H" & ThrowNum & "BCLR]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                ' The difference of two kernel cylinder entries, shown with two decimals: the
                ' entry at index ColumnPadding minus CylPistonDisp.
                tmpStr = Format(.HECylinderInfo(HEcomparison, ColumnPadding) - .HECylinderInfo(HEcomparison, eRCM_Kernel.CEngine.CylinderInfo.CylPistonDisp), "####0.00")
            End If
            Test = "[H" & ThrowNum & "ACLR]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                ' The grid column index here is also ColumnPadding, and the percent sign is
                ' removed as for BCLR.
                tmpStr = gridCylinders.Item(ColumnPadding, iHE).Value
                tmpStr = tmpStr.Replace("%", "")
            End If
            Test = "[H" & ThrowNum & "CLR]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                ' VES comes from column 7 and VED from column 8. Either is highlighted when its
                ' cell is red, unless the text is "N/A".
                tmpStr = gridCylinders.Item(7, iHE).Value
                If gridCylinders.Item(7, iHE).Style.ForeColor = Drawing.Color.Red And tmpStr <> "N/A" Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            Test = "[H" & ThrowNum & "VES]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            'VES
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                tmpStr = gridCylinders.Item(8, iHE).Value
                If gridCylinders.Item(8, iHE).Style.ForeColor = Drawing.Color.Red And tmpStr <> "N/A" Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            Test = "[H" & ThrowNum & "VED]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            'VED

            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = gridCylinders.Item(12, iHE).Value
            ' AHP and VLHP are copied unchanged from columns 12 and 13, with no unit stripping or
            ' highlighting.
            Test = "[H" & ThrowNum & "AHP]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = gridCylinders.Item(13, iHE).Value
            Test = "[H" & ThrowNum & "VLHP]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            ' Gas flow is copied unchanged from column 16.
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = gridCylinders.Item(16, iHE).Value
            'Gas Flow
            Test = "[H" & ThrowNum & "FLOW]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If


            'THROW INFO For CE Cylinder
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = "Stage-" & .CECylinderInfo(CEcomparison, eRCM_Kernel.CEngine.CylinderInfo.CylStage)
            ' The crank-end block mirrors the head-end block, using CEcomparison, CECylinderInfo
            ' and tokens that start with "[C".
            Test = "[C" & ThrowNum & "STG]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = Format(ucFlow.Convert(.CECylinderInfo(CEcomparison, eRCM_Kernel.CEngine.CylinderInfo.CylBore), UnitConversion.UnitTypeEnum.TypeDistance, "in", PlotHelpers.LengthUnit), "######0.000")
            Test = "[C" & ThrowNum & "BORE]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = Format(ucFlow.Convert(.CECylinderInfo(CEcomparison, eRCM_Kernel.CEngine.CylinderInfo.CylMWP), UnitConversion.UnitTypeEnum.TypePressure, "psiG", PlotHelpers.PressureUnit), "##########0.00")
            Test = "[C" & ThrowNum & "MWP]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = Format(ucFlow.Convert(.CECylinderInfo(CEcomparison, eRCM_Kernel.CEngine.CylinderInfo.CylTailArea), UnitConversion.UnitTypeEnum.TypeDistance, "in", PlotHelpers.LengthUnit), "######0.000")
            Test = "[C" & ThrowNum & "TAIL]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            ' The loop reuses the row count taken before the HE search and looks for text such as
            ' "1-CE". If no row matches, iHE keeps the HE row found earlier, so CE tokens would
            ' show HE cells.
            For i As Integer = 0 To Temp

                If gridCylinders.Item(0, i).Value.ToString.Contains(CEcomparison & "-CE") Then
                    iHE = i
                    Exit For

                End If
            Next

            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                tmpStr = gridCylinders.Item(4, iHE).Value
                If gridCylinders.Item(4, iHE).Style.ForeColor = Drawing.Color.Red Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            Test = "[C" & ThrowNum & "CTD]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If

            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                tmpStr = gridCylinders.Item(9, iHE).Value
                tmpStr = tmpStr.Replace("%", "")
            End If
            Test = "[C" & ThrowNum & "BCLR]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                ' Same difference as the HE ACLR, taken from the crank-end cylinder table.
                tmpStr = Format(.CECylinderInfo(CEcomparison, ColumnPadding) - .CECylinderInfo(CEcomparison, eRCM_Kernel.CEngine.CylinderInfo.CylPistonDisp), "####0.00")
            End If
            Test = "[C" & ThrowNum & "ACLR]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                tmpStr = gridCylinders.Item(ColumnPadding, iHE).Value
                tmpStr = tmpStr.Replace("%", "")
            End If
            Test = "[C" & ThrowNum & "CLR]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                tmpStr = gridCylinders.Item(7, iHE).Value
                If gridCylinders.Item(7, iHE).Style.ForeColor = Drawing.Color.Red And tmpStr <> "N/A" Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            Test = "[C" & ThrowNum & "VES]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            'VES
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                tmpStr = gridCylinders.Item(8, iHE).Value
                If gridCylinders.Item(8, iHE).Style.ForeColor = Drawing.Color.Red And tmpStr <> "N/A" Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            Test = "[C" & ThrowNum & "VED]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            'VED
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = gridCylinders.Item(12, iHE).Value
            Test = "[C" & ThrowNum & "AHP]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = gridCylinders.Item(13, iHE).Value
            Test = "[C" & ThrowNum & "VLHP]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then tmpStr = "" Else tmpStr = gridCylinders.Item(16, iHE).Value
            'Gas Flow
            Test = "[C" & ThrowNum & "FLOW]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If

            'Throw Data

            iHE = ThrowNum - 1

            ' From here iHE is a gridThrows row index. That grid is zero-based while throws start
            ' at 1, so throw 2 reads row 1.
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                ' The rod-load cells have the percent sign and the current force-unit text
                ' removed, leaving only the number for the report. They are highlighted when red.
                tmpStr = gridThrows.Item(1, iHE).Value
                tmpStr = tmpStr.Replace("%", "")
                tmpStr = tmpStr.Replace(PlotHelpers.ForceUnit, "")
                If gridThrows.Item(1, iHE).Style.ForeColor = Drawing.Color.Red Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            Test = "[" & ThrowNum & "GRLC]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                tmpStr = gridThrows.Item(2, iHE).Value
                tmpStr = tmpStr.Replace("%", "")
                tmpStr = tmpStr.Replace(PlotHelpers.ForceUnit, "")
                If gridThrows.Item(2, iHE).Style.ForeColor = Drawing.Color.Red Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            Test = "[" & ThrowNum & "GRLT]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                tmpStr = gridThrows.Item(5, iHE).Value
                tmpStr = tmpStr.Replace("%", "")
                tmpStr = tmpStr.Replace(PlotHelpers.ForceUnit, "")
                If gridThrows.Item(5, iHE).Style.ForeColor = Drawing.Color.Red Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            ' NRLC and NRLT use gridThrows columns 5 and 6, with the same stripping and
            ' highlighting as the gas rod loads.
            Test = "[" & ThrowNum & "NRLC]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                tmpStr = gridThrows.Item(6, iHE).Value
                tmpStr = tmpStr.Replace("%", "")
                tmpStr = tmpStr.Replace(PlotHelpers.ForceUnit, "")
                If gridThrows.Item(6, iHE).Style.ForeColor = Drawing.Color.Red Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            Test = "[" & ThrowNum & "NRLT]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If

            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                Dim TempV As Single
                ' The reversal angle shown is the smaller of the throw's two crank angles.
                TempV = Math.Min(.ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowCrankAngle1_degATDC), .ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowCrankAngle2_degATDC))
                Dim s As String
                ' Angles below the frame's minimum are shown as "<" plus that minimum. For
                ' example, with angles 12 and 40 and a minimum of 15, the text is "<15°"; with 25
                ' and 40 it is "25°".
                If TempV >= .ACI_FrameMinDegreesOfReversal() Then
                    s = Format(TempV, "##0")
                Else
                    s = "<" & .ACI_FrameMinDegreesOfReversal()
                End If
                s = s & "°"
                ' Percents above 0.995 are multiplied by 100 and printed without a sign, so 1.0
                ' gives "100". Smaller values use the "%" format, which scales by 100 itself, so
                ' 0.5 gives "50%". A percent of zero or less prints "None!".
                If .ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowReversalPercent) > 0 Then
                    If .ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowReversalPercent) > 0.995 Then
                        s = s & "/" & Format(.ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowReversalPercent) * 100, "##0")
                    Else
                        s = s & "/" & Format(.ThrowInfo(ThrowNum, CEngine.ThrowInfo.ThrowReversalPercent), "##0%")
                    End If
                Else
                    s = s & "/None!"
                End If
                tmpStr = s
                ' Highlighting for this token follows the colour of gridThrows column 7, not a
                ' comparison made here.
                If gridThrows.Item(7, iHE).Style.ForeColor = Drawing.Color.Red Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            Test = "[" & ThrowNum & "DEGREVC]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If
            'BHP
            If ThrowIsBlank = True Then
                tmpStr = ""
            Else
                ' Throw BHP is the sum of per-cylinder BHP over cylinder slots 1 to 6 that are not
                ' omitted and are assigned to this throw.
                Dim TBHP As Single = 0.0
                Dim i As Integer
                For i = 1 To 6
                    If .ACI_CylindersOmitted(i) = False Then
                        If .ACI_CylindersThrowNum(i) = ThrowNum Then
                            TBHP = TBHP + .ACI_BHPPerCylinder(i)
                        End If
                    End If
                Next
                tmpStr = Format(ucFlow.Convert(TBHP, UnitConversion.UnitTypeEnum.TypePower, "HP", PlotHelpers.PowerUnit), "#######0.0")
                ' The frame per-throw limit is compared against the raw horsepower sum, before
                ' conversion to the display power unit.
                If TBHP > .ACI_FrameBHPLimitPerThrow() Then tmpStr = "\b\ul\i\cf6 " & tmpStr & "\b0\ul0\i0\cf1"
            End If
            ' The summed load replaces the CLOAD token using the same first-match-after-FroIdx
            ' rule.
            Test = "[" & ThrowNum & "CLOAD]"
            Start = WtStr.IndexOf(Test, FroIdx)
            If Start > 0 Then
                WtStr = WtStr.Remove(Start, Test.Length)
                WtStr = WtStr.Insert(Start, tmpStr)
            Else
                Start = 0
            End If

        End With
    End Sub

End Class
