''' <summary>
''' Plain help windows: a read-only text and a Close button.
''' </summary>
Public Class HelpTextForm
    Inherits Form

    ''' <summary>
    ''' Subclasses pass only a title and a text, and this constructor builds the same window for
    ''' each. The text box is added before the button, so WinForms docks the bottom button first and
    ''' the filled text box takes only the space above it.
    ''' </summary>
    Public Sub New(title As String, helpText As String)
        Dim txt As New TextBox With {.Multiline = True, .ReadOnly = True, .TabStop = False, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill, .BackColor = Color.White, .Text = helpText}
        ' DialogResult Cancel, together with CancelButton below, lets the Escape key close the
        ' window as well as a click.
        Dim cmdClose As New Button With {.Text = "Close", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.Cancel}
        AddHandler cmdClose.Click, Sub() Close()
        Controls.Add(txt)
        Controls.Add(cmdClose)
        CancelButton = cmdClose
        Text = title
        ClientSize = New Size(480, 360)
        StartPosition = FormStartPosition.Manual
        ShowInTaskbar = False
        MinimizeBox = False
    End Sub
End Class

''' <summary>
''' Shows fixed quick-start steps for the viewer in the base help window.
''' </summary>
Public Class QuickHelpForm
    Inherits HelpTextForm

    Public Sub New()
        MyBase.New("eRCM Viewer - Quick Help",
            "The eRCM Viewer shows the performance of a reciprocating gas compressor unit stored in a viewer file." & vbCrLf & vbCrLf &
            "1. File > Load Viewer File opens a unit (*.rvf, *.rvf2); File Info, Gas Analysis and Misc Unit Info show its data." & vbCrLf &
            "2. Enter the operating conditions (suction and discharge pressure, speed, suction temperatures) in the conditions panel." & vbCrLf &
            "3. Pick a load step from the list, or let the load-step selection mode pick it." & vbCrLf &
            "4. The stage, throw and cylinder tabs show the computed load, flow, temperatures and rod loads; the error panel lists every limit passed." & vbCrLf &
            "5. The curve tab plots load and flow against suction or discharge pressure for every load step; Print Graph previews and prints it." & vbCrLf &
            "6. Maps & Tables map a result over the unit's pressure range; Plots shows PV/PT cards and rod loads; File prints reports.")
    End Sub
End Class

''' <summary>
''' Shows fixed help for the eRCM Express settings in the base help window.
''' </summary>
Public Class HelpDialog
    Inherits HelpTextForm

    Public Sub New()
        MyBase.New("eRCM Express Settings - Help",
            "These settings decide how eRCM Express chooses the next load step up or down as the unit is loaded and unloaded." & vbCrLf & vbCrLf &
            "Next step based on: flow or load, with or without optimisations, or the defined sequence." & vbCrLf &
            "Increments and maximum load change: the step size and the largest load change allowed between two steps." & vbCrLf &
            "Shut-down avoidance: which changes (load step, speed, suction pressure) may be used to keep the unit running; options 4 and above use the field suction pressure." & vbCrLf &
            "Load step vs RPM mode and block size: orders the steps by increasing or decreasing power or flow over blocks of speed." & vbCrLf &
            "Disable start-up errors: leaves out the errors that only apply while the unit starts." & vbCrLf & vbCrLf &
            "Every change recalculates the step sequence shown in the viewer.")
        ' The base constructor sets Manual placement. This line runs after it, so this dialog is
        ' centred on its parent instead.
        StartPosition = FormStartPosition.CenterParent
    End Sub
End Class

Public Class VvcpHelpForm
    Inherits Form

    Public Sub New()
        ' AutoSize makes the picture box exactly the size of the image, so the limits below can
        ' read the image's size from it.
        Dim pb As New PictureBox With {.Image = ImageResources.eRCM_Viewer_VVP_Help, .SizeMode = PictureBoxSizeMode.AutoSize}
        Controls.Add(pb)
        AutoScroll = True
        ' The client area is capped at 1000 by 800, and AutoScroll adds scroll bars for the rest.
        ' For example, a 1200 by 600 image gives a 1000 by 600 window with a horizontal scroll
        ' bar.
        ClientSize = New Size(Math.Min(pb.Width, 1000), Math.Min(pb.Height, 800))
        Text = "VVP Hints"
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
    End Sub
End Class
