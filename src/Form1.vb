Option Strict On
Public Class Form1
    Dim UPV As New UPx.Application 'UPv application
    Dim WithEvents RPT As New UPVReport 'a printing instance
    Dim Hardcopy As Image 'UPV Hardcopy
    Dim Connected As Boolean 'Set when InitUPV reaches the firmware, cleared when the form closes the connection
    ''' <summary>
    ''' The order must match the GraphComboBox items and the per-graph arrays below: index 0 "SWE"
    ''' is "Sweep Graph1", and index 11 "BAR2" is "Bargraph2". Arrays declared with upper bound 11
    ''' hold 12 entries, one per name.
    ''' </summary>
    Dim DisplayString() As String = {"SWE", "SWE2", "SWE3", "SWE4", "IMPR", "FFT", "FFT2", "WAV", "PESQ", "PESQ2", "BAR", "BAR2"}
    Dim CurrentPosition As Integer = 0
    Dim IncludeGraph(11) As Boolean
    Dim GraphWidth(11) As Integer
    Dim GraphHeight(11) As Integer
    Dim IncludeGraphLabel(11) As Boolean
    Dim GraphLabelText(11) As String
    Dim LabelXPosition(11) As Integer
    Dim LabelYPosition(11) As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler RPT.PrintPage, AddressOf RPT_PrintPage
    End Sub

    ''' <summary>
    ''' One parsed reading: the numeric value, an integer mantissa with its power-of-ten exponent,
    ''' the unit text, and whether the unit is a dB unit.
    ''' </summary>
    Private Structure Decomposed
        Dim Value As Double
        Dim Mantissa As Integer
        Dim Exponent As Integer
        Dim Unit As String
        Dim Log As Boolean
    End Structure

#Region " UPV Specific code "

    Private Sub UPVCommand(ByVal CommandString As String)
        'Writes a command into the UPV message que and checks for success
        'if not an error message is shown and the application closes; after that nothing more is sent
        If Not Connected Then Exit Sub
        UPV.Write(CommandString)
        UPV.Write("Syst:Err?")
        Dim ErrMsg As String = UPV.Read
        If Not ErrMsg.StartsWith("0") Then
            MessageBox.Show("UPV Error" & vbCrLf & ErrMsg, String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
            Close()
        End If
    End Sub

    Private Function UPVQuery(ByVal QueryString As String) As String
        'Writes a query into the UPV message que and check for success
        'if not an error message is shown and the application closes; after that nothing more is sent
        Dim Result As String
        If Not Connected Then Return String.Empty
        ' The reply is read before Syst:Err? is sent, so each Read pairs with the Write just
        ' before it.
        UPV.Write(QueryString)
        Result = UPV.Read
        UPV.Write("Syst:Err?")
        Dim ErrMsg As String = UPV.Read
        If Not ErrMsg.StartsWith("0") Then
            MessageBox.Show("UPV Error" & vbCrLf & ErrMsg, String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
            Close()
        End If
        Return Result
    End Function

    Private Sub InitUPV()
        'Connects to the UPV application
        'if unable to do so, the message is shown and the application closes
        Try
            UPV.InitTCP("localhost") 'Connect to the UPV instance
            UPV.Timeout = 20000 'Set Timeout
            Connected = True
        Catch ex As Exception
            MessageBox.Show("Connect to UPV firmware failed." & vbCrLf & "Please check whether firmware is running!", "UPV Sample Application", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Close()
        End Try
    End Sub

    Private Sub ClearErrorQueue()
        'The UPV firmware has an erro queue in which it collects the erros which occured during processing of messages
        'These messages have to be read out if one wants to proceed without error state
        Dim Result As String
        ' Each read removes one entry; a reply starting with "0" means the queue is empty.
        Do
            UPV.Write("Syst:ERR?")
            Result = UPV.Read
        Loop Until Result.StartsWith("0")
    End Sub

    ''' <summary>
    ''' Because DoEvents pumps messages, other handlers of this form, button clicks included, can
    ''' run before this returns. The same holds for Sleep and the capture wait loop.
    ''' </summary>
    Private Sub Delay(ByVal DelayTime As Long)
        'A small function allowing the programmer to stop the program execution for a specific time.
        'IMPORTANT: This function keeps processing window messages so that the user interface is accessable
        Dim tc As Long = Environment.TickCount
        Do
            Application.DoEvents()
        Loop Until Environment.TickCount >= (tc + DelayTime)
    End Sub

    ''' <summary>
    ''' Waits in 100 ms steps, so Sleep(200) returns after about two passes.
    ''' </summary>
    Private Sub Sleep(ByVal DelayTime As Long)
        'The Sleep function behaves like the Delay function, but it pauses the thread between
        'processing window messages. This will allow the UPV application to process it's
        'internal event handling code without beeing disturbed.
        Dim tc As Long = Environment.TickCount
        Do
            System.Threading.Thread.Sleep(100)
            Application.DoEvents()
        Loop Until Environment.TickCount >= (tc + DelayTime)
    End Sub

    ''' <summary>
    ''' These defaults match the designer's initial width, height, X and Y values (600, 450, 100,
    ''' 50), so a freshly selected graph shows what is stored.
    ''' </summary>
    Private Sub SetFieldsToDefault()
        'Intializes all Graph related fields to usable values
        Dim Index As Integer
        For Index = 0 To IncludeGraph.Length - 1
            IncludeGraph(Index) = False
            GraphWidth(Index) = 600
            GraphHeight(Index) = 450
            IncludeGraphLabel(Index) = False
            GraphLabelText(Index) = String.Empty
            LabelXPosition(Index) = 100
            LabelYPosition(Index) = 50
        Next
    End Sub
    Private Sub CopyProfile()
        ' Copies only when the target is missing, so a profile already on D: is kept.
        ' CollectHardcopies checks the same file using forward slashes.
        If System.IO.File.Exists("C:\Program Files\Bellefen&Prisator\Printout\printer.gpf") Then
            If Not System.IO.Directory.Exists("D:\UPV\Profiles") Then
                System.IO.Directory.CreateDirectory("D:\UPV\Profiles")
            End If
            If Not System.IO.File.Exists("D:\UPV\Profiles\printer.gpf") Then
                System.IO.File.Copy("C:\Program Files\Bellefen&Prisator\Printout\printer.gpf", "D:\UPV\Profiles\printer.gpf")
            End If
        End If
    End Sub
    Private Sub CollectHardcopies()
        ' Holds up to 21 replies; the loops fill only as many as DisplayString has, which is 12.
        Dim Visibilities(20) As String
        Dim Index As Byte
        Dim tmpString As String
        Dim ProfileFile As String
        Dim tc As Long
        UPVCommand("HCOPy:SOURce GRAP")    'Only Graphs with all burdensome additions will appear in file.
        UPVCommand("HCOPy:DESTination FILE")    'You will have a file at the end, otherwise the world is rotting.
        UPVCommand("HCOPy:FILE:MODE OVERwrite") 'The easy way to cope with old files
        ProfileFile = UPVQuery("SYSTem:PROFile:FILE?") 'We dont want to ruin the user's profile file settings, if we can avoid it
        If System.IO.File.Exists("D:/UPV/Profiles/printer.gpf") Then
            UPVCommand("SYSTem:PROFile:FILE 'D:/UPV/Profiles/printer.gpf'") 'Set the file located in the above mentioned dir as default output profile
            'Ehm ... we hope somebody else loaded the correct profile in there
        End If
        ' Visibilities are read before anything is hidden, so the last loop restores what the
        ' operator had. Everything is hidden first so that only the graph being captured is shown.
        For Index = 0 To CByte(DisplayString.Length - 1) 'We want to take care of all the visibilities of the graphs
            Visibilities(Index) = UPVQuery("DISPlay:" & DisplayString(Index) & ":SHOW?") '... We wouldn't want to hide some windows
            UPVCommand("DISPlay:" & DisplayString(Index) & ":SHOW OFF")           '... and we shall not forget to hide'm again
        Next
        For Index = 0 To CByte(DisplayString.Length - 1) 'We want to print the desired graphs only
            If IncludeGraph(Index) Then 'Do the graphs you desired
                ' With the defaults this sends '600x450'.
                tmpString = GraphWidth(Index).ToString & "x" & GraphHeight(Index).ToString 'Here's the weird resolution thing
                UPVCommand("HCOPy:GSIZe '" & tmpString & "'") 'Note that the resolution is just telling the requested graph ratio, 
                'the unit is thus 1/96 of an inch that is equivalent to a DIN A4 - cm ratio in the printout.
                If System.IO.File.Exists("D:/UPV/HCOP" & Index.ToString("00") & ".bmp") Then
                    ' The old file must go before HCOP:IMM, because the wait loop below ends as
                    ' soon as a file of this name exists, and a leftover file would end it at
                    ' once. Index 3 gives D:/UPV/HCOP03.bmp.
                    System.IO.File.Delete("D:/UPV/HCOP" & Index.ToString("00") & ".bmp") 'Delete the old file
                End If
                UPVCommand("HCOPy:FILE 'D:/UPV/HCOP" & Index.ToString("00") & ".bmp'") 'Set the file as container of Hardcopy
                ' *WAI, an IEEE 488.2 common command, holds later commands until the display
                ' change has finished.
                UPVCommand("DISPlay:" & DisplayString(Index) & ":SHOW ON;*WAI") 'Ensure the graph is visible
                Sleep(200) 'Give UPV time to do anything useful
                UPVCommand("HCOP:IMM") 'Do Hardcopy
                tc = Environment.TickCount
                Do      'Wait until the file is written before proceeding, thus data should be in any case complete
                    Sleep(200)
                Loop Until System.IO.File.Exists("D:/UPV/HCOP" & Index.ToString("00") & ".bmp") OrElse Not Connected OrElse Environment.TickCount >= tc + UPV.Timeout
                If Connected AndAlso Not System.IO.File.Exists("D:/UPV/HCOP" & Index.ToString("00") & ".bmp") Then 'No file within the timeout fails like an analyzer error
                    MessageBox.Show("UPV Error" & vbCrLf & "No hardcopy file D:/UPV/HCOP" & Index.ToString("00") & ".bmp", String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly)
                    Close()
                End If
                UPVCommand("DISPlay:" & DisplayString(Index) & ":SHOW OFF") 'Hide this graph again
            End If
        Next
        For Index = 0 To CByte(DisplayString.Length - 1) 'Restore original visibilities.
            UPVCommand("DISPlay:" & DisplayString(Index) & ":SHOW " & Visibilities(Index))
        Next
        ' Puts back the profile file read at the start, so the override above lasts only for the
        ' capture.
        UPVCommand("SYSTem:PROFile:FILE " & ProfileFile) 'Age has revealed that such actions are customary to ensure 
        'system sanity. But sometimes as well as with this ones, the sourceline of the action does justice neither to output 
        'of the action nor the action itself.
    End Sub

#End Region

    ''' <summary>
    ''' Expects "number unit" split by one space, e.g. "12.3456 V". Without a space, StringArray(1)
    ''' throws IndexOutOfRangeException. Subtracting just over 0.5 before CInt rounds turns the log
    ''' into its floor for most values: 12.3456 gives exponent 1 and mantissa 1, and 0.012345 gives
    ''' exponent -2. An exact power of ten lands one lower: 1000 gives exponent 2 and mantissa 10. A
    ''' value of 0 keeps exponent 0, as Log10 of 0 is negative infinity. Log is set only for units
    ''' starting with upper-case "DB".
    ''' </summary>
    Private Function Decompose(ByVal Instring As String) As Decomposed
        'This small routine will decompose a string into its Value, 
        'unit, Mantissa and exponenent for comfortable formatting and easy processing
        Dim StringArray() As String
        'Array to store the splitted values
        StringArray = Instring.Split(New Char() {" "c})
        'Split the string at the space character
        Decompose.Value = Val(StringArray(0))
        'Get the first element as value
        If Decompose.Value <> 0 Then Decompose.Exponent = CInt(Math.Log10(Math.Abs(Decompose.Value)) - 0.5000000000001)
        'The cast to integer takes the blame
        Decompose.Mantissa = CInt(Decompose.Value / 10 ^ Decompose.Exponent)
        'CInt rounds the mantissa here
        Decompose.Unit = StringArray(1)
        'Second element is unit
        Decompose.Log = Decompose.Unit.StartsWith("DB")
        'Find out about logarithmic values
    End Function

    ''' <summary>
    ''' Large values switch to exponent form with only the integer mantissa kept: 1234567 HZ at 5
    ''' digits gives "1E6 HZ".
    ''' </summary>
    Private Function Formatted(ByVal Instring As String, ByVal NumberOfDigits As Byte) As String
        'This little ting will compose a string which resembles a human readable measurement value.
        Dim tmpDecomp As Decomposed
        'Decomposed value
        Dim tmpString() As String
        'Temp Vars
        tmpDecomp = Decompose(Instring)
        'Create decomposed value
        If tmpDecomp.Value > 2.0E+38 Then 'HACK: Error / Overflow
            Return "- - -"
        End If
        If tmpDecomp.Log Then
            ' With 5 digits a dB value keeps 3 decimals, so -3.14159 DBV becomes "-3.142 DBV".
            ' NumberOfDigits below 2 gives a negative digit count, which Math.Round rejects with
            ' ArgumentOutOfRangeException.
            Formatted = Math.Round(tmpDecomp.Value, NumberOfDigits - 2).ToString & " " & tmpDecomp.Unit
            'These are "pretty values in a logarithmic scale"
        ElseIf tmpDecomp.Exponent + 1 > NumberOfDigits Then
            'This is for values outside the desired resolution
            tmpString = New String() {Math.Round(tmpDecomp.Mantissa, NumberOfDigits - 2).ToString, "E", CStr(tmpDecomp.Exponent), " ", tmpDecomp.Unit}
            'Make a string of that value
            Formatted = String.Concat(tmpString)
            'Make a normalized string from the string array (to avoid the widespread concat problem)
        Else
            ' Rounds to NumberOfDigits - Exponent - 1 decimals so the digit count stays at
            ' NumberOfDigits: 12.3456 with 5 digits keeps 3 decimals, giving "12.346 V". The
            ' decimal separator follows the current culture.
            Formatted = Math.Round(tmpDecomp.Value, NumberOfDigits - tmpDecomp.Exponent - 1).ToString & " " & tmpDecomp.Unit
            'The smaller numbers
        End If
    End Function

    ''' <summary>
    ''' An empty array gives False.
    ''' </summary>
    Private Function AnyTrue(ByVal BoolArray() As Boolean) As Boolean
        'Tells whether at least one element of the array is set
        Dim Item As Boolean
        Dim Result As Boolean = False
        For Each Item In BoolArray
            Result = Result Or Item
        Next
        Return Result
    End Function

    'The usual form rubbish's funcy
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitUPV()
        If Not Connected Then Exit Sub 'The firmware was not reached, and the form has closed
        ' This must run before the first UPVCommand. That routine reads only one error entry after
        ' its command, so a stale entry would be reported as a failure of the new command and
        ' would close the form.
        ClearErrorQueue()
        UPVCommand("SYSTem:DISPlay:SCPiupdate ON") 'To avoid problems with too damn clever function control
        If Not Connected Then Exit Sub 'An analyzer error has closed the form
        ' Sent with Write rather than UPVCommand, so no error query follows. Any error it raises
        ' stays queued and is reported by the next UPVCommand.
        UPV.Write("*GTL") 'Go to local to be sure we won't get a GPIB error.
        SetFieldsToDefault()
        CopyProfile()
    End Sub
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not Connected Then Exit Sub 'There is no connection to hand back
        UPVCommand("SYSTem:DISPlay:SCPiupdate OFF") 'turn of automatic protection control
        UPV.Write("*GTL") 'Release RT button lock
        UPV.Close() 'Bye
        Connected = False
    End Sub
    ''' <summary>
    ''' Hardcopies are all written and *GTL sent before the window is restored and the dialog opens.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Do the Printing
        WindowState = FormWindowState.Minimized 'We need some space for the dialogs
        Delay(500) 'Ensure the minimized state
        CollectHardcopies()
        If Not Connected Then Exit Sub 'An analyzer error has closed the form
        UPV.Write("*GTL") 'Release RT button lock
        WindowState = FormWindowState.Normal 'Restore 
        RPT.PrintDialog()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'We need this? We do not need this? We need this, by the will of the people!
        RPT.PageSetup()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Euthanasia
        Close()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            WindowState = FormWindowState.Minimized 'We need some space for the dialogs
            Delay(500) 'Ensure the minimized state
            CollectHardcopies()
            If Not Connected Then Exit Sub 'An analyzer error has closed the form
            UPV.Write("*GTL") 'Release RT button lock
            WindowState = FormWindowState.Normal 'Restore 
            RPT.PrintPreview()
        Catch ex As Exception
            MessageBox.Show("Error in print preview")
        End Try
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        'Do the Printing
        WindowState = FormWindowState.Minimized 'We need some space for the dialogs
        Delay(500) 'Ensure the minimized state
        CollectHardcopies()
        If Not Connected Then Exit Sub 'An analyzer error has closed the form
        UPV.Write("*GTL") 'Release RT button lock
        WindowState = FormWindowState.Normal 'Restore 
        RPT.Print()
    End Sub
    Private Sub CheckBox19_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox19.CheckedChanged
        TextBox6.Enabled = CheckBox19.Checked
    End Sub
    Private Sub CheckBox11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        TextBox8.Enabled = CheckBox11.Checked
    End Sub
    Private Sub CheckBox13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        TextBox9.Enabled = CheckBox13.Checked
    End Sub
    Private Sub CheckBox14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        TextBox10.Enabled = CheckBox14.Checked
    End Sub
    Private Sub CheckBox15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        TextBox11.Enabled = CheckBox15.Checked
    End Sub
    Private Sub CheckBox16_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
        TextBox12.Enabled = CheckBox16.Checked
    End Sub
    Private Sub CheckBox17_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        TextBox13.Enabled = CheckBox17.Checked
    End Sub
    Private Sub CheckBox18_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
        TextBox14.Enabled = CheckBox18.Checked
    End Sub

    ''' <summary>
    ''' Draws the report: operator, device under test, comment and result values on the first page,
    ''' then the included graphs from CurrentPosition on, as many as fit below; a page holds at least one.
    ''' </summary>
    Private Sub RPT_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ReportFont As New Font("Arial", 10)
        Dim LineHeight As Single = ReportFont.GetHeight(e.Graphics)
        Dim X As Single = e.MarginBounds.Left
        Dim Y As Single = e.MarginBounds.Top
        Dim Column As Single = CSng(e.MarginBounds.Width / 3)
        Dim Index As Integer
        Dim Digits As Byte
        Dim Width, Height As Single
        Dim GraphPrinted As Boolean = False
        If CurrentPosition = 0 Then
            e.Graphics.DrawString(Label1.Text & ": " & TextBox1.Text, ReportFont, Brushes.Black, X, Y)
            Y += 2 * LineHeight
            e.Graphics.DrawString(GroupBox1.Text, ReportFont, Brushes.Black, X, Y)
            Dim DeviceLabels() As Label = {Label2, Label3, Label4, Label5}
            Dim DeviceTexts() As TextBox = {TextBox2, TextBox3, TextBox4, TextBox5}
            For Index = 0 To DeviceLabels.Length - 1
                Y += LineHeight
                e.Graphics.DrawString(DeviceLabels(Index).Text & ": " & DeviceTexts(Index).Text, ReportFont, Brushes.Black, X + Column / 2, Y)
            Next
            Y += 2 * LineHeight
            If CheckBox19.Checked Then
                Dim CommentSize As SizeF = e.Graphics.MeasureString(TextBox6.Text, ReportFont, e.MarginBounds.Width)
                e.Graphics.DrawString(TextBox6.Text, ReportFont, Brushes.Black, New RectangleF(X, Y, e.MarginBounds.Width, e.MarginBounds.Bottom - Y))
                Y += CommentSize.Height + LineHeight
            End If
            'The result values: a row for each group with a channel ticked
            Dim Ticked1() As Boolean = {CheckBox3.Checked, CheckBox6.Checked, CheckBox8.Checked, CheckBox10.Checked, CheckBox12.Checked}
            Dim Ticked2() As Boolean = {CheckBox4.Checked, CheckBox5.Checked, CheckBox7.Checked, CheckBox9.Checked, False}
            Dim Query1() As String = {"SENSe1:DATA1?", "SENSe2:DATA1?", "SENSe3:DATA1?", "SENSe4:DATA1?", "SENSe5:DATA?"}
            Dim Query2() As String = {"SENSe1:DATA2?", "SENSe2:DATA2?", "SENSe3:DATA2?", "SENSe4:DATA2?", String.Empty}
            Dim RowLabels() As CheckBox = {CheckBox14, CheckBox15, CheckBox16, CheckBox17, CheckBox18}
            Dim RowNames() As TextBox = {TextBox10, TextBox11, TextBox12, TextBox13, TextBox14}
            Dim Resolutions() As ComboBox = {ComboBox1, ComboBox2, ComboBox3, ComboBox4, ComboBox5}
            If AnyTrue(Ticked1) Or AnyTrue(Ticked2) Then
                If CheckBox11.Checked Then e.Graphics.DrawString(TextBox8.Text, ReportFont, Brushes.Black, X + Column, Y)
                If CheckBox13.Checked Then e.Graphics.DrawString(TextBox9.Text, ReportFont, Brushes.Black, X + 2 * Column, Y)
                For Index = 0 To Query1.Length - 1
                    If Ticked1(Index) Or Ticked2(Index) Then
                        Y += LineHeight
                        Digits = CByte(Val(Resolutions(Index).Text)) 'The leading number of "5 d./0.001 dB"
                        If RowLabels(Index).Checked Then e.Graphics.DrawString(RowNames(Index).Text, ReportFont, Brushes.Black, X, Y)
                        If Ticked1(Index) Then e.Graphics.DrawString(Formatted(UPVQuery(Query1(Index)), Digits), ReportFont, Brushes.Black, X + Column, Y)
                        If Ticked2(Index) Then e.Graphics.DrawString(Formatted(UPVQuery(Query2(Index)), Digits), ReportFont, Brushes.Black, X + 2 * Column, Y)
                    End If
                Next
                Y += 2 * LineHeight
            End If
        End If
        For Index = CurrentPosition To DisplayString.Length - 1
            If IncludeGraph(Index) Then
                Width = GraphWidth(Index)
                Height = GraphHeight(Index)
                If Width > e.MarginBounds.Width Then 'Scaled down to the margins, its ratio kept
                    Height = Height * e.MarginBounds.Width / Width
                    Width = e.MarginBounds.Width
                End If
                If GraphPrinted AndAlso Y + Height > e.MarginBounds.Bottom Then 'Goes on the next page
                    CurrentPosition = Index
                    e.HasMorePages = True
                    Exit For
                End If
                Hardcopy = Image.FromFile("D:/UPV/HCOP" & Index.ToString("00") & ".bmp")
                e.Graphics.DrawImage(Hardcopy, X, Y, Width, Height)
                Hardcopy.Dispose() 'Releases the file, so that the next capture can delete it
                If IncludeGraphLabel(Index) Then
                    e.Graphics.DrawString(GraphLabelText(Index), ReportFont, Brushes.Black, X + LabelXPosition(Index), Y + LabelYPosition(Index))
                End If
                Y += Height + LineHeight
                GraphPrinted = True
            End If
        Next
        ReportFont.Dispose()
    End Sub

    ''' <summary>
    ''' Resetting here makes the next print job start again from position 0.
    ''' </summary>
    Private Sub RPT_EndPrint() Handles RPT.EndPrint
        'Upon finished print job, the main object's purpose is served and so we better
        'clean our messup. The main object is a class-level variable and can be assumed to live
        'as long as our application.
        CurrentPosition = 0
    End Sub

#Region " Printer Control Code "

    Private Sub GraphComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraphComboBox.SelectedIndexChanged
        'There's nothing graceful beyond duty here.
        If GraphComboBox.SelectedIndex > -1 And GraphComboBox.SelectedIndex < IncludeGraph.Length Then
            IncludeGraphCheckBox.Enabled = True
            GraphLabelCheckBox.Enabled = True
            GraphLabelTextBox.Enabled = True
            WidthNumericUpDown.Enabled = True
            HeightNumericUpDown.Enabled = True
            XNumericUpDown.Enabled = True
            YNumericUpDown.Enabled = True
            ' Assigning these controls raises their changed handlers. Each handler compares with
            ' the array first, so loading a graph writes nothing back. Stored values must stay
            ' within the designer limits (width 100 to 1600, height 100 to 1200, positions 0 to
            ' 10000), or assigning Value throws ArgumentOutOfRangeException.
            IncludeGraphCheckBox.Checked = IncludeGraph(GraphComboBox.SelectedIndex)
            WidthNumericUpDown.Value = GraphWidth(GraphComboBox.SelectedIndex)
            HeightNumericUpDown.Value = GraphHeight(GraphComboBox.SelectedIndex)
            GraphLabelCheckBox.Checked = IncludeGraphLabel(GraphComboBox.SelectedIndex)
            GraphLabelTextBox.Text = GraphLabelText(GraphComboBox.SelectedIndex)
            XNumericUpDown.Value = LabelXPosition(GraphComboBox.SelectedIndex)
            YNumericUpDown.Value = LabelYPosition(GraphComboBox.SelectedIndex)
        End If
    End Sub
    Private Sub IncludeGraphCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncludeGraphCheckBox.CheckedChanged
        If GraphComboBox.SelectedIndex > -1 AndAlso IncludeGraph(GraphComboBox.SelectedIndex) <> IncludeGraphCheckBox.Checked Then
            IncludeGraph(GraphComboBox.SelectedIndex) = IncludeGraphCheckBox.Checked
        End If
    End Sub
    Private Sub WidthNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WidthNumericUpDown.ValueChanged
        If GraphComboBox.SelectedIndex > -1 AndAlso GraphWidth(GraphComboBox.SelectedIndex) <> WidthNumericUpDown.Value Then
            GraphWidth(GraphComboBox.SelectedIndex) = CInt(WidthNumericUpDown.Value)
        End If
    End Sub
    Private Sub HeightNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeightNumericUpDown.ValueChanged
        If GraphComboBox.SelectedIndex > -1 AndAlso GraphHeight(GraphComboBox.SelectedIndex) <> HeightNumericUpDown.Value Then
            GraphHeight(GraphComboBox.SelectedIndex) = CInt(HeightNumericUpDown.Value)
        End If
    End Sub
    Private Sub GraphLabelCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraphLabelCheckBox.CheckedChanged
        If GraphComboBox.SelectedIndex > -1 AndAlso IncludeGraphLabel(GraphComboBox.SelectedIndex) <> GraphLabelCheckBox.Checked Then
            IncludeGraphLabel(GraphComboBox.SelectedIndex) = GraphLabelCheckBox.Checked
        End If
    End Sub
    Private Sub GraphLabelTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraphLabelTextBox.TextChanged
        If GraphComboBox.SelectedIndex > -1 AndAlso GraphLabelText(GraphComboBox.SelectedIndex) <> GraphLabelTextBox.Text Then
            GraphLabelText(GraphComboBox.SelectedIndex) = GraphLabelTextBox.Text
        End If
    End Sub
    Private Sub XNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XNumericUpDown.ValueChanged
        If GraphComboBox.SelectedIndex > -1 AndAlso LabelXPosition(GraphComboBox.SelectedIndex) <> XNumericUpDown.Value Then
            LabelXPosition(GraphComboBox.SelectedIndex) = CInt(XNumericUpDown.Value)
        End If
    End Sub
    Private Sub YNumericUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YNumericUpDown.ValueChanged
        If GraphComboBox.SelectedIndex > -1 AndAlso LabelYPosition(GraphComboBox.SelectedIndex) <> YNumericUpDown.Value Then
            LabelYPosition(GraphComboBox.SelectedIndex) = CInt(YNumericUpDown.Value)
        End If
    End Sub
#End Region

End Class
