' Copies the grid held in DataGrid to the clipboard as tab-separated text in one of three layouts,
' or copies a capture of ImageSource as an image, then closes the form. Each text layout uses the
' grid's last row as column headers and column 0 as row labels, and walks the remaining rows from
' bottom to top. Any cell that trims and upper-cases to N/A, empty or UNSAFE is written as -1. On
' load, the form closes itself when printing is not allowed. DataGrid, ImageSource and ReportLabel
' must be set before a button is used.
Imports ACI_Message_Box
Public Class TablesCopyForm
    ''' <summary>
    ''' DataGrid feeds the three text copies and ImageSource feeds the image copy.
    ''' </summary>
    Public DataGrid As DataGridView, ImageSource As Form
    Public ReportLabel As String

    Private Sub cmdTableAsIs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTableAsIs.Click, pbTableAsIs.Click
        Dim objDGV As DataGridView = DataGrid
        Dim c As Int32, r As Int32
        Dim strCB As String = ""
        Dim strRtn As String

        Dim objMsg As New ACIMsgBox()

        ' Builds the header line: a leading tab leaves the label column blank, then the last row's
        ' cells from column 1 follow.
        For c = 1 To objDGV.ColumnCount - 1
            strRtn = objDGV.Item(c, objDGV.RowCount - 1).Value
            strRtn = strRtn.Trim
            strRtn = strRtn.ToUpper
            ' Assigning -1 to a String stores the text "-1" through implicit conversion.
            If strRtn = "N/A" Or strRtn = "" Or strRtn = "UNSAFE" Then strRtn = -1
            strCB = strCB & vbTab & strRtn
        Next
        strCB = strCB & vbNewLine
        ' Starts at RowCount - 2 so the header row is skipped, and steps down so the bottom row is
        ' written first; with rows 0..3, the order is 2, 1, 0.
        For r = objDGV.RowCount - 2 To 0 Step -1
            strRtn = objDGV.Item(0, r).Value
            strRtn = strRtn.Trim
            strRtn = strRtn.ToUpper
            If strRtn = "N/A" Or strRtn = "" Or strRtn = "UNSAFE" Then strRtn = -1
            strCB = strCB & strRtn
            For c = 1 To objDGV.ColumnCount - 1
                strRtn = Convert.ToString(objDGV.Item(c, r).Value)
                strRtn = strRtn.Trim
                strRtn = strRtn.ToUpper
                If strRtn = "N/A" Or strRtn = "" Or strRtn = "UNSAFE" Then strRtn = -1
                strCB = strCB & vbTab & strRtn
            Next
            strCB = strCB & vbNewLine
        Next
        System.Windows.Forms.Clipboard.SetText(strCB)

        Dim objMsg2 As New ACIMsgBox
        Me.Close()
        objDGV = Nothing
    End Sub


    ''' <summary>
    ''' Swaps rows and columns: the first line lists the row labels bottom-up, and each later line
    ''' is one grid column led by its last-row value.
    ''' </summary>
    Private Sub cmdTransposed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTransposed.Click, pbTransposed.Click
        Dim objDGV As DataGridView = DataGrid
        Dim c As Int32, r As Int32
        Dim strCB As String = ""
        Dim strRtn As String

        Dim objMsg As New ACIMsgBox()

        For r = objDGV.RowCount - 2 To 0 Step -1
            strRtn = objDGV.Item(0, r).Value
            strRtn = strRtn.Trim
            strRtn = strRtn.ToUpper
            If strRtn = "N/A" Or strRtn = "" Or strRtn = "UNSAFE" Then strRtn = -1
            strCB = strCB & vbTab & strRtn
        Next
        strCB = strCB & vbNewLine
        For c = 1 To objDGV.ColumnCount - 1
            strRtn = objDGV.Item(c, objDGV.RowCount - 1).Value
            strRtn = strRtn.Trim
            strRtn = strRtn.ToUpper
            If strRtn = "N/A" Or strRtn = "" Or strRtn = "UNSAFE" Then strRtn = -1
            strCB = strCB & strRtn
            For r = objDGV.RowCount - 2 To 0 Step -1
                strRtn = Convert.ToString(objDGV.Item(c, r).Value)
                strRtn = strRtn.Trim
                strRtn = strRtn.ToUpper
                If strRtn = "N/A" Or strRtn = "" Or strRtn = "UNSAFE" Then strRtn = -1
                strCB = strCB & vbTab & strRtn
            Next
            strCB = strCB & vbNewLine
        Next
        System.Windows.Forms.Clipboard.SetText(strCB)

        Dim objMsg2 As New ACIMsgBox
        Me.Close()
        objDGV = Nothing
    End Sub


    ''' <summary>
    ''' Writes one line per column-and-row pair as header value, row label and cell, so two data
    ''' rows give 42 lines after the title.
    ''' </summary>
    Private Sub cmdCols_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCols.Click, pbCols.Click
        Dim objDGV As DataGridView = DataGrid
        Dim c As Int32, r As Int32
        Dim strCB As String
        Dim strRtn As String = "", strPD1 As String = "", strPD2 As String = ""


        Dim objMsg As New ACIMsgBox()

        ' Title line names the two pressure columns with the current pressure unit and labels the
        ' third with ReportLabel.
        strCB = "Ps-" & PlotHelpers.PressureUnit & vbTab & "Pd-" & PlotHelpers.PressureUnit & vbTab & ReportLabel & vbNewLine
        ' Columns 1 to 21 are fixed rather than taken from ColumnCount, so the grid needs at least
        ' 22 columns.
        For c = 1 To 21
            strRtn = objDGV.Item(c, objDGV.RowCount - 1).Value
            strRtn = strRtn.Trim
            strRtn = strRtn.ToUpper
            If strRtn = "N/A" Or strRtn = "" Or strRtn = "UNSAFE" Then strRtn = -1
            For r = objDGV.RowCount - 2 To 0 Step -1
                strPD1 = objDGV.Item(0, r).Value
                strPD1 = strPD1.Trim
                strPD1 = strPD1.ToUpper
                If strPD1 = "N/A" Or strPD1 = "" Or strPD1 = "UNSAFE" Then strPD1 = -1
                strPD2 = Convert.ToString(objDGV.Item(c, r).Value)
                strPD2 = strPD2.Trim
                strPD2 = strPD2.ToUpper
                If strPD2 = "N/A" Or strPD2 = "" Or strPD2 = "UNSAFE" Then strPD2 = -1
                strCB = strCB & strRtn & vbTab & strPD1 & vbTab & strPD2 & vbNewLine
            Next
        Next
        System.Windows.Forms.Clipboard.SetText(strCB)

        Dim objMsg2 As New ACIMsgBox
        Me.Close()
        objDGV = Nothing
    End Sub


    Private Sub cmdImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImg.Click, pbImg.Click
        Dim objMsg As New ACIMsgBox()
        ' Copies the bitmap that PlotHelpers.CaptureControl returns for ImageSource.
        System.Windows.Forms.Clipboard.SetImage(PlotHelpers.CaptureControl(ImageSource))
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click, pbCancel.Click
        Me.Close()
    End Sub

    Private Sub frmTablesCopyData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' When ACI_AllowPrint returns false, the user is told and the form closes before any copy
        ' button can be used.
        If Not (PlotHelpers.Kernel.ACI_AllowPrint()) Then
            Dim objMsg As New ACIMsgBox()
            objMsg.Display("This eRCM Viewer file prohibits printing of performance items.", MsgBoxStyle.OkOnly, "eRCM Viewer", "", "Ok", "", Nothing, Nothing)
            Me.Close()
        End If
    End Sub
End Class
