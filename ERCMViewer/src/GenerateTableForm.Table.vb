Imports System.IO
Imports ACI_Message_Box
Imports UnitConversion

Partial Public Class GenerateTableForm

    ' The .vft file: the stage count, then per stage its rows and columns, Ps-Min and its step
    ' (psiG), Ts-Min and its step (deg F), and per cell (row-major) Z, entropy and dropout.
    Private Const ItemsPerCell As Integer = 3

    ''' <summary>Ps-Min, DeltaP, Rows, Ts-Min, DeltaT and Columns of a stage's panel.</summary>
    Private Function StageGrid(ByVal stage As Integer) As Single()
        Dim stagePanel As Panel = CType(PlotHelpers.FindControlByName(Me, "pnlStg" & stage), Panel)
        ' The six values come back in this order, so callers read index 2 as the row count and
        ' index 5 as the column count, rounding them with CInt because every value arrives as a
        ' Single.
        Return {"PsMin", "DeltaP", "Rows", "TsMin", "DeltaT", "Cols"}.Select(Function(n) CType(PlotHelpers.FindControlByName(stagePanel, "ucStg" & stage & n), UnitConvert).ReturnValue).ToArray()
    End Function

    Private Sub UpdateEstimatedFileSize()
        ' The 4 bytes are the Int32 stage count at the head of the file.
        Dim bytes As Long = 4
        For stage As Integer = 1 To Math.Min(3, PlotHelpers.Kernel.NumberOfStages)
            Dim g As Single() = StageGrid(stage)
            ' Each stage adds a 24-byte header (two Int32 counts and four Singles) plus 12 bytes
            ' per cell, so 100 rows by 50 columns gives 24 + 5000 × 12 = 60024 bytes.
            bytes += 24 + CLng(g(2)) * CLng(g(5)) * ItemsPerCell * 4
        Next
        lblEstimatedFileSize.Text = "Estimated File Size: " & Format(bytes / 1024, "#,##0") & " KB"
    End Sub

    ''' <summary>
    ''' Writes the file in exactly the order WriteTextTable reads it back, capped at three stages as
    ''' the size estimate is.
    ''' </summary>
    Private Sub RunTableCalculation()
        If _cancelRequested Then Exit Sub
        Dim stages As Integer = Math.Min(3, PlotHelpers.Kernel.NumberOfStages)
        Using writer As New BinaryWriter(File.Open(_outputFilePath, FileMode.Create, FileAccess.Write))
            writer.Write(stages)
            For stage As Integer = 1 To stages
                Dim g As Single() = StageGrid(stage)
                lblStatus.Text = "Calculating stage " & stage & " thermo table..."
                ProgressBar1.Maximum = Math.Max(1, CInt(g(2)))
                ProgressBar1.Value = 0
                writer.Write(CInt(g(2)))
                writer.Write(CInt(g(5)))
                writer.Write(g(0)) : writer.Write(g(1)) : writer.Write(g(3)) : writer.Write(g(4))
                For row As Integer = 0 To CInt(g(2)) - 1
                    For col As Integer = 0 To CInt(g(5)) - 1
                        ' Adds AtmPress to the gauge pressure and 459.67 to the Fahrenheit
                        ' temperature before calling the kernel. The reader expects ItemsPerCell
                        ' values for each cell.
                        For Each v As Single In PlotHelpers.Kernel.ProSim_ThermoTableCell(stage, g(0) + row * g(1) + PlotHelpers.Kernel.AtmPress, g(3) + col * g(4) + 459.67)
                            writer.Write(v)
                        Next
                    Next
                    ProgressBar1.Value = row + 1
                    ' This lets a Close click run and set _cancelRequested while the calculation
                    ' is still going.
                    Application.DoEvents()
                    ' Exit For leaves only the row loop, so each later stage still writes its
                    ' header and one row before the whole file is deleted.
                    If _cancelRequested Then Exit For
                Next
            Next
        End Using
        ' The delete runs after the Using block has closed the writer, because a file still open
        ' for writing could not be deleted.
        If _cancelRequested Then File.Delete(_outputFilePath)
    End Sub

    Private Sub WriteEntropyText(ByVal sender As Object, ByVal e As EventArgs) Handles cmdTextEntropy.Click
        WriteTextTable(1)
    End Sub

    Private Sub WriteZDropText(ByVal sender As Object, ByVal e As EventArgs) Handles cmdTextZDrop.Click
        ' Item indices follow the cell order, so 0 and 2 print Z and dropout as "Z/dropout".
        WriteTextTable(0, 2)
    End Sub

    ''' <summary>Writes the chosen items of the .vft as text: per stage a row of temperatures, then one row per pressure.</summary>
    Private Sub WriteTextTable(ByVal ParamArray items() As Integer)
        If Not File.Exists(_outputFilePath) Then
            Dim statusBox As New ACIMsgBox
            statusBox.Display("Generate the tables first: " & _outputFilePath & " not found.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
            Exit Sub
        End If
        If SaveFileDialog2.ShowDialog() = DialogResult.Cancel Then Exit Sub
        ' Every cell's three values are read even when only some are printed, which keeps the
        ' reader aligned with the next cell.
        Using reader As New BinaryReader(File.OpenRead(_outputFilePath)), writer As New StreamWriter(SaveFileDialog2.FileName)
            Dim stages As Integer = reader.ReadInt32()
            For stage As Integer = 1 To stages
                Dim rows As Integer = reader.ReadInt32(), cols As Integer = reader.ReadInt32()
                Dim ps As Single = reader.ReadSingle(), dp As Single = reader.ReadSingle(), ts As Single = reader.ReadSingle(), dt As Single = reader.ReadSingle()
                writer.Write("Stage " & stage & " psiG \ deg F")
                For col As Integer = 0 To cols - 1
                    writer.Write(vbTab & (ts + col * dt))
                Next
                writer.WriteLine()
                For row As Integer = 0 To rows - 1
                    ' The first column is the pressure in psiG, so Ps-Min 100 with a step of 10
                    ' labels row 2 as 120.
                    writer.Write(ps + row * dp)
                    For col As Integer = 0 To cols - 1
                        Dim cell(ItemsPerCell - 1) As Single
                        For i As Integer = 0 To ItemsPerCell - 1
                            cell(i) = reader.ReadSingle()
                        Next
                        writer.Write(vbTab & String.Join("/", items.Select(Function(i) cell(i).ToString("G5"))))
                    Next
                    writer.WriteLine()
                Next
            Next
        End Using
    End Sub

    Private Sub CloseForm(ByVal sender As Object, ByVal e As EventArgs) Handles cmbClose.Click
        ' The flag is set before Close so a calculation loop that is still running stops after its
        ' next DoEvents and deletes its partial file.
        _cancelRequested = True
        Close()
    End Sub

End Class
