''' <summary>
''' Read-only list of version notes. The whole text is built in code when the form loads rather than
''' read from a file or resource, so adding a version means adding a block to the Load handler.
''' </summary>
Public Class PatchNotesForm
    ''' <summary>
    ''' Builds the complete notes string and assigns it to TextBox1 in one step at the end. TextBox1
    ''' is ReadOnly, so this is the only place its content is set.
    ''' </summary>
    Private Sub PatchNotesForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The title line ends with two NewLines, which leaves one empty line between the title and
        ' the first version header.
        Dim str As String = "eRCM Viewer" & ControlChars.NewLine & ControlChars.NewLine

        ' Blocks run newest first, and the view opens at the top. A new version belongs in a new
        ' block above this one. Each block is a header line, its entries, then one empty line.
        str &= "Version 5.28.2 (8/21/2025)" & ControlChars.NewLine
        ' Every entry is one string with a single trailing NewLine. Its tag is right-aligned so
        ' the colons line up: 10 spaces plus "Add:" (4) and 7 spaces plus "Change:" (7) both make
        ' 14 characters, as does 10 plus "Fix:". The alignment holds only because TextBox1 uses
        ' the monospaced Courier New font.
        str &= "          Add: Added eRCM Express mode option to show either current Viewer units of measure or Imperial (as returned by eRCM Express)." & ControlChars.NewLine
        ' After each tag comes a single space, so with the 14-character tag width the entry
        ' wording starts at column 16 on Add, Change and Fix lines alike.
        str &= "       Change: Viewer files with a date range greater than 10 years will no longer refuse to load in after they have expired." & ControlChars.NewLine
        ' The number phrase in this entry is plain display text. Nothing in this form reads,
        ' parses or converts it, and the literal reaches the box exactly as typed.
        str &= "       Change: eRCM Express Pressure items will no longer try to convert special -2 billion value to non-imperial units." & ControlChars.NewLine
        ' The blocks here group their entries by tag: Add first, then Change, then Fix. Nothing
        ' sorts the lines, so that grouping holds only as long as new entries are put in the right
        ' place by hand.
        str &= "       Change: Made eRCM Express pressure items use a consistent decimal format." & ControlChars.NewLine
        ' This empty line separates one version block from the next. Without it, the next header
        ' would follow directly under the last entry.
        str &= ControlChars.NewLine

        ' Headers have no leading spaces, so they start at column 1, left of the tag column. The
        ' date is unpadded text, so header lengths vary, which does not matter because nothing is
        ' aligned after a header.
        str &= "Version 5.28.1 (8/15/2025)" & ControlChars.NewLine
        ' Change lines take 7 leading spaces and Fix lines take 10, because "Change:" is three
        ' characters longer than "Fix:". Using the wrong pad would move this line's colon three
        ' columns out of line with its neighbours.
        str &= "       Change: Updated automation table items UI." & ControlChars.NewLine
        str &= "       Change: Compressor Resources window is no longer modal." & ControlChars.NewLine
        ' However long it is, an entry is one line in the string with a single CR LF at its end.
        ' Any extra lines seen in the box come from display wrapping, not from the text itself.
        str &= "          Fix: Fixed shut down avoidance calculation for adjusting suction pressure being to restrictive with API 3% Reversal Rule violated error." & ControlChars.NewLine
        ' Each &= makes a new string holding everything appended so far plus the new piece, since
        ' .NET strings are immutable. With a few hundred short appends, the total copying stays
        ' small.
        str &= "          Fix: Fixed Maximum Potential Utilization map from now rendering correctly when KW units were used." & ControlChars.NewLine
        ' This separator follows the entry's own CR LF and produces CR LF CR LF, which the box
        ' shows as one empty line before the next header.
        str &= ControlChars.NewLine

        ' Versions are placed by hand from newest at the top to oldest at the bottom. This older
        ' release follows the one above only because of where its lines sit in the handler.
        str &= "Version 5.28.0 (2/12/2025)" & ControlChars.NewLine
        str &= "          Add: Added eRCM Express mode items Min and Max Pd at current Ps and LS." & ControlChars.NewLine
        str &= "          Fix: Fixed curve custom Y-scale not updating." & ControlChars.NewLine
        str &= "          Fix: Fixed cylinder flow balance not correctly using stage flow balance pressures." & ControlChars.NewLine
        str &= ControlChars.NewLine

        ' A header line ends with its own CR LF, so its first entry starts on the very next line
        ' with no gap. Only the separator after a block's last entry adds an empty line.
        str &= "Version 5.27.2 (11/20/2024)" & ControlChars.NewLine
        str &= "       Change: Unit Utilization Map changed to use highest safe speed for each data point rather than always attempting to use rated speed." & ControlChars.NewLine
        str &= "       Change: Adjusted used temperatures for load step safety maps to better handle 3-stage units." & ControlChars.NewLine
        str &= "          Fix: Fixed some VVCP sliders from not being shown." & ControlChars.NewLine
        str &= ControlChars.NewLine

        ' A single-entry block like this one adds three lines to the text: the header, the entry
        ' and the empty separator line, which is three CR LF pairs in all.
        str &= "Version 5.27.1 (9/26/2024)" & ControlChars.NewLine
        str &= "          Fix: Fixed some files not loading in due to internal cylinder flow balance issues." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.27.0 (9/3/2024)" & ControlChars.NewLine
        str &= "          Add: Added support for Liquid Prevention feature (tool-tip on suction temperature labels)." & ControlChars.NewLine
        ' Entries are only text. This line tells readers of a requirement, but nothing in this
        ' form checks or enforces it.
        str &= "       Change: .NET Framework 4.7.2 required." & ControlChars.NewLine
        str &= "          Fix: Fixed KM coefficients not loading in correctly." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.26.3 (7/11/2024)" & ControlChars.NewLine
        str &= "          Add: Added Altronic partner ad." & ControlChars.NewLine
        str &= "       Change: Next Load Step table now applies current load step errors (if any) to mimic eRCM Express Ignore Non-Critical Error mode." & ControlChars.NewLine
        ' Each entry reaches the box with the wording and capitalisation of its literal. Nothing
        ' trims, reflows or formats the text on the way.
        str &= "       Change: Changes to EvroLin performance approaches." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.26.2 (5/22/2024)" & ControlChars.NewLine
        str &= "       Change: Moved some advanced tables/maps to eRCM Pro." & ControlChars.NewLine
        ' The single quotes around the setting name belong to the string. An apostrophe inside a
        ' double-quoted VB literal does not start a comment, and the same holds for the other
        ' quoted names in later entries.
        str &= "          Fix: Fixed missing Max BHP per Throw reference for Viewer file creation when using 'Define Max-Varies with Speed' setting." & ControlChars.NewLine
        str &= "          Fix: Fixed VVCP syncing crash." & ControlChars.NewLine
        ' ControlChars.NewLine is a carriage return plus a line feed, which a multiline TextBox
        ' needs to break lines. A bare line feed would not start a new line in the box.
        str &= ControlChars.NewLine


        ' Blank source lines between the blocks add nothing to the text. Only the explicit NewLine
        ' strings control the spacing that is shown.
        str &= "Version 5.26.1 (4/9/2024)" & ControlChars.NewLine
        ' This single-entry block uses the Fix tag with its 10-space pad, like the other Fix
        ' lines, so its colon lines up with the Change entries of nearby blocks.
        str &= "          Fix: Fixed start up crash related to missing developer libraries." & ControlChars.NewLine
        str &= ControlChars.NewLine


        str &= "Version 5.26.0 (3/29/2024)" & ControlChars.NewLine
        ' Table and map names in entries are plain text with no tie to the program's menus or
        ' windows. Renaming a feature elsewhere leaves this wording as it is.
        str &= "          Add: Added Max. Load Step Number Change table." & ControlChars.NewLine
        str &= "       Change: Safe Startup Table now allows custom speed input rather than always minimum speed." & ControlChars.NewLine
        str &= ControlChars.NewLine


        str &= "Version 5.25.9 (12/8/2023)" & ControlChars.NewLine
        str &= "          Fix: Fixed device sliders from being shown/adjustable when not allowed due to load step set ups." & ControlChars.NewLine
        str &= ControlChars.NewLine


        str &= "Version 5.25.8 (10/16/2023)" & ControlChars.NewLine
        ' Each entry in a block is a separate append. An entry can be removed or moved by taking
        ' its whole line, without touching the NewLines of its neighbours.
        str &= "          Fix: Fixed crash when viewing Ps vs Power curves with Timed Valve device." & ControlChars.NewLine
        str &= "          Fix: Fixed the temperature for which AGA8/RK uses to calculate Gas-K to give better discharge temperatures." & ControlChars.NewLine
        str &= ControlChars.NewLine


        str &= "Version 5.25.7 (9/25/2023)" & ControlChars.NewLine
        ' Long entries wrap inside the box because WordWrap keeps its default and only a vertical
        ' scroll bar is set. Wrapped lines start at the left edge, not under the text after the
        ' tag.
        str &= "       Change: Viewer files created with Detailed Load Step methodology with 1 load step and no device settings now allow for device sliders." & ControlChars.NewLine
        ' The semicolon here is ordinary text. The only line breaks the box shows besides wrapping
        ' are the CR LF pairs appended with ControlChars.NewLine.
        str &= "          Fix: Dresser-Rand units; parasitic loss on deactivated cylinder end now incorporated into active cylinder end's discharge temperature." & ControlChars.NewLine
        str &= ControlChars.NewLine


        str &= "Version 5.25.6 (5/25/2023)" & ControlChars.NewLine
        ' Single quotes sit inside the literal again. They display as typed and do not cut the
        ' line short.
        str &= "       Change: Added 'points' text to the number of points for Flow Map." & ControlChars.NewLine
        str &= "       Change: Flow map now displays the fixed load step in results." & ControlChars.NewLine
        ' The tag and the sentence share one literal, so the padding is repeated in each entry.
        ' Changing the tag width means editing every such literal by hand to keep the colons
        ' aligned.
        str &= "          Fix: Fixed crash when close Flow Map table." & ControlChars.NewLine
        str &= "          Fix: Fixed Potential End Deactivation table from not displaying after a second generation." & ControlChars.NewLine
        str &= ControlChars.NewLine


        ' A block can be as short as one entry. Only the header at its top and the separator at
        ' its bottom are fixed for each block.
        str &= "Version 5.25.5 (5/19/2023)" & ControlChars.NewLine
        str &= "       Change: Better handling of Ariel rod-loads at edge cases." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.25.4 (5/11/2023)" & ControlChars.NewLine
        str &= "          Fix: Ambient Temperature slider now visible for Dresser-Rand units." & ControlChars.NewLine
        str &= "          Fix: Fixed Dresser-Rand Viewer file from incorrectly calculating Valve Loss and cylinder pre-heats." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.25.3 (5/1/2023)" & ControlChars.NewLine
        str &= "          Add: Added right-click menu for commonly used items on Unit tab." & ControlChars.NewLine
        str &= "       Change: Changes to ProSim library to provide more results when operating close to critical point or in the critical area." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.25.2 (3/29/2023)" & ControlChars.NewLine
        str &= "       Change: Safe Suction Pressure Range now respects overload." & ControlChars.NewLine
        str &= "       Change: Tweaks for curve clipping of Timed Valve Devices." & ControlChars.NewLine
        ' The file pattern in this entry is display text only. The asterisk is not matched against
        ' anything in this form.
        str &= "          Fix: Fixed compatibility issue when loading of *.rvf file created by last few version of legacy eRCM." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.25.1 (3/14/2023)" & ControlChars.NewLine
        str &= "          Add: Added Power per Throw error bit to be toggled on/off for curve clipping." & ControlChars.NewLine
        str &= "          Fix: Fixed Power per Throw methodologies not correctly applying error flag for all OEM units." & ControlChars.NewLine
        str &= ControlChars.NewLine

        ' This block holds five entries: two Add lines first, then one Change, then two Fix lines.
        ' It still ends with a single separator like the shorter blocks.
        str &= "Version 5.25.0 (3/9/2023)" & ControlChars.NewLine
        str &= "          Add: Added new Dresser-Rand discharge temperature methodology." & ControlChars.NewLine
        str &= "          Add: Added support for power per throw methodologies from eRCM Pro." & ControlChars.NewLine
        str &= "       Change: Rated power per throw now active for all models." & ControlChars.NewLine
        ' The quoted message is part of the entry's wording. This form shows it only as text
        ' inside the notes, not as a message of its own.
        str &= "          Fix: Fixed opening .rvf2 file via double clicking file from showing incorrect 'not a viewer file' message." & ControlChars.NewLine
        str &= "          Fix: Fixed Map of Load Step safety Detailed View from not listing error codes correctly." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.24.2 (2/20/2023)" & ControlChars.NewLine
        str &= "       Change: Max Allowed Power now first applies derate from Ambient temperature or special speeds, then from torque set point based on derate." & ControlChars.NewLine
        str &= "       Change: Driver derate now has an icon instead of covering the torque setpoint slider." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.24.1 (1/16/2023)" & ControlChars.NewLine
        str &= "       Change: UI changes to make screen less cluttered." & ControlChars.NewLine
        str &= ControlChars.NewLine

        ' This block holds seven entries. Each one ends in its own CR LF, so the block still
        ' closes with exactly one empty line after its separator.
        str &= "Version 5.24.0 (1/11/2023)" & ControlChars.NewLine
        str &= "          Add: *.rvf2 now supported." & ControlChars.NewLine
        str &= "          Add: Added UI support for GAS balance pockets and Timed Valve Devices." & ControlChars.NewLine
        str &= "       Change: Torque Setpoint slider is now always visible." & ControlChars.NewLine
        ' The apostrophe in this entry stays as text. VB ends the literal only at the next
        ' unpaired double quote.
        str &= "       Change: Moved Next Load Step Sequence to it's own menu item to reduce screen clutter." & ControlChars.NewLine
        str &= "       Change: Unit Flow and Load tables now optionally show flow/load/torque/fuel rate at the associated min or max flow or load." & ControlChars.NewLine
        str &= "          Fix: Fixed Curves Torque Axis from being incorrect after setting a custom Power scale." & ControlChars.NewLine
        str &= "          Fix: Fixed switching from Detailed Load Step list to Simplified not allowing load step to be changed." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.23.0 (12/8/2022)" & ControlChars.NewLine
        str &= "          Add: Added note to indicate NORLETEC load step numbering is used for Multi-points Performance." & ControlChars.NewLine
        str &= "          Add: Added new map 'Map of Effects from Tuning Coefficients'." & ControlChars.NewLine
        str &= "       Change: Next Load Step Matrix and Offline Safe Pressure Ranges features are only available in eRCM Express mode." & ControlChars.NewLine
        str &= "          Fix: Fixed next load step matrix from sometimes showing incorrectly labeling of user load step numbers." & ControlChars.NewLine
        str &= "          Fix: Fixed Safety Cushion from causing curves to sometimes redraw unnecessarily." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.22.1 (8/24/2022)" & ControlChars.NewLine
        str &= "       Change: When Smear curves is activated, derated speed and minimum allowed load lines no longer show." & ControlChars.NewLine
        str &= "          Fix: Fixed raw performance data output file from exporting CPG and Beta stage power incorrectly." & ControlChars.NewLine
        str &= "          Fix: Fixed stage ID of tandem with VVCP." & ControlChars.NewLine
        str &= "          Fix: Fixed rod load display for Ariel units." & ControlChars.NewLine
        str &= ControlChars.NewLine

        ' This header and the next one carry the same date, so the higher version number goes
        ' first. Within one date, the version order is what tells the reader which release came
        ' later.
        str &= "Version 5.22.0 (5/24/2022)" & ControlChars.NewLine
        str &= "          Add: Added new table 'Generalized Heat Content'." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.21.2 (5/24/2022)" & ControlChars.NewLine
        str &= "       Change: Discharge Temperature table now respects all performance errors." & ControlChars.NewLine
        str &= "       Change: Added special note to several performances tables." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.21.1 (5/18/2022)" & ControlChars.NewLine
        str &= "       Change: Reported Point Performance Stage Discharge Temperature is now the Average Estimated Discharge Temperature." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.21.0 (4/14/2022)" & ControlChars.NewLine
        str &= "          Add: Added new table 'Staging and Discharge Temperatures'." & ControlChars.NewLine
        str &= ControlChars.NewLine

        ' 5.20.10 sits above 5.20.9 because 10 is greater than 9 as a number. Compared as text,
        ' "5.20.10" would come before "5.20.9", but nothing here sorts the headers, so their order
        ' is set by hand.
        str &= "Version 5.20.10 (3/23/2022)" & ControlChars.NewLine
        str &= "       Change: Estimated pressure drop for stage 1 inlet is now always 1% rather than based on API 618 drops." & ControlChars.NewLine
        str &= "       Change: Gemini and Superior units now apply post heat to discharge temperature." & ControlChars.NewLine
        str &= "          Fix: Fixed cylinder temperature adder from not properly handling negative adders." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.20.9 (3/11/2022)" & ControlChars.NewLine
        str &= "          Add: Added minimum torque setting to Unit Flow table." & ControlChars.NewLine
        str &= ControlChars.NewLine

        ' This header and the next share a date as well, and again the higher version, 5.20.8, is
        ' placed above 5.20.7.
        str &= "Version 5.20.8 (3/1/2022)" & ControlChars.NewLine
        str &= "          Fix: Fixed Unit Flow table from ignoring discharge pressure exceed error for single stage units." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.20.7 (3/1/2022)" & ControlChars.NewLine
        str &= "          Fix: Fixed Discharge Temperature table from ignoring discharge pressure exceed error for single stage units." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.20.6 (2/28/2022)" & ControlChars.NewLine
        str &= "       Change: Discharge temperature table no longer considers points that are overloaded." & ControlChars.NewLine
        str &= "       Change: Discharge temperature table now always uses max allowed RPM." & ControlChars.NewLine
        str &= "       Change: Program will no longer automatically calculate any automation items until explicitly told to do so via 'eRCM Express' Mode." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.20.5 (9/27/2021)" & ControlChars.NewLine
        str &= "       Change: Removed option to change into/out of the Special Next Step Up/Down methodologies." & ControlChars.NewLine
        str &= "          Fix: Fixed crash when manually adjusting stage data." & ControlChars.NewLine
        str &= "          Fix: Fixed Multipoint Report - Defined Load Steps from incorrectly flagging stage 2+ suction temperatures as out of range." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.20.4 (8/19/2021)" & ControlChars.NewLine
        str &= "          Fix: Fixed curve print preview - print multiple curves from not correctly generating when using Pd vs Flow/Load curves." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.20.3 (6/7/2021)" & ControlChars.NewLine
        str &= "          Fix: Fixed ProSim flow balancing from not correctly using calculated mixture temperature when side streams were used." & ControlChars.NewLine
        str &= "          Fix: Fixed double application of cylinder preheat due to deactivated end for some OEMs." & ControlChars.NewLine
        str &= "          Fix: Fixed double application of cylinder preheat due to bore size for some OEMs." & ControlChars.NewLine
        str &= "          Fix: Fixed cylinder preheat due to bore size from using stage average bore size rather than actual bore size for some OEMs." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.20.2 (4/20/2021)" & ControlChars.NewLine
        str &= "       Change: Added ProSim optimization when generating curves." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.20.1 (4/8/2021)" & ControlChars.NewLine
        str &= "       Change: Added ProSim internal optimization." & ControlChars.NewLine
        str &= "       Change: Next Load Step matrix now shows NORLETEC load step numbers rather than user named load steps." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.20.0 (2/12/2021)" & ControlChars.NewLine
        str &= "          Add: Added support for Viewer files with ProSim (lite-only)." & ControlChars.NewLine
        str &= "          Add: Added option to change curve number of points (resolution)." & ControlChars.NewLine
        str &= "       Change: Added more limitations for Viewer files that do not allow for printing reports/graphs." & ControlChars.NewLine
        str &= "          Fix: Fixed special 2 stage mode fixed interstage pressure from being applied even if turned off." & ControlChars.NewLine
        str &= "          Fix: Fixed throws tab from not being locked properly for restricted files." & ControlChars.NewLine
        str &= ControlChars.NewLine

        ' This block holds eight entries: two Add, two Change and four Fix. As with the others,
        ' only one separator is appended after its last entry.
        str &= "Version 5.19.0 (11/11/2020)" & ControlChars.NewLine
        str &= "          Add: Added new ads system." & ControlChars.NewLine
        str &= "          Add: Added support for percent based side streams." & ControlChars.NewLine
        str &= "       Change: eRCM Viewer now remembers what units of measure are used between sessions." & ControlChars.NewLine
        str &= "       Change: Updated UI to make it smoother to use." & ControlChars.NewLine
        str &= "          Fix: Fixed safety cushion not updating when navigating from curves to point performance tab." & ControlChars.NewLine
        str &= "          Fix: Fixed Max Driver Load (eRCM Express Mode) from not updating Max Allowed Load correctly after changing." & ControlChars.NewLine
        str &= "          Fix: Fixed Multi-point performance file from not setting stage 1 suction temperature correctly." & ControlChars.NewLine
        str &= "          Fix: Fixed two issues with Ariel temperature adders for deactivated ends." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.18.1 (7/27/2020)" & ControlChars.NewLine
        str &= "          Add: Added version notes history." & ControlChars.NewLine
        str &= "          Fix: Fixed case report generation not applying case speed." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.18.0 (7/24/2020)" & ControlChars.NewLine
        str &= "          Add: Added case report generation." & ControlChars.NewLine
        str &= ControlChars.NewLine

        str &= "Version 5.17.1 (6/19/2020)" & ControlChars.NewLine
        str &= "          Fix: Fixed Ariel pin reversal plot not showing." & ControlChars.NewLine
        str &= ControlChars.NewLine

        ' The oldest version is the last block, so it appears at the bottom of the box. A note for
        ' an even older release would go below this block and before the final assignment.
        str &= "Version 5.17.0 (5/19/2020)" & ControlChars.NewLine
        str &= "          Add: Added new next step up/down methods." & ControlChars.NewLine
        str &= "          Add: Added support for Tonne and Mg force units." & ControlChars.NewLine
        ' This last separator makes the string end in CR LF CR LF, so an empty line shows below
        ' the oldest entry. Removing it would change only the bottom of the box.
        str &= ControlChars.NewLine

        ' The finished string is assigned once, after every block has been appended.
        Me.TextBox1.Text = str

        ' TextBox1 has the lowest TabIndex of the three controls, so it takes focus when the form
        ' opens. Setting an empty selection at position 0 leaves the caret at the top, on the
        ' newest version, and keeps the text from showing as selected.
        Me.TextBox1.SelectionStart = 0
        ' These lines come after the Text assignment because selection positions refer to the text
        ' present in the box at that moment. Start is set before Length, and the Length of 0 makes
        ' the selection collapse to a caret at index 0.
        Me.TextBox1.SelectionLength = 0

    End Sub

    ''' <summary>
    ''' This dialog hands nothing back, unlike the paste dialog, so closing is its only action.
    ''' </summary>
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' The notes string is not kept anywhere outside the form. The Load handler builds the
        ' whole text again each time a form instance is first shown, so there is no cached copy to
        ' update.
        Me.Close()
    End Sub
End Class
