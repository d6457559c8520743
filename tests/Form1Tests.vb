''' <summary>
''' What Printout does, through Form1 as the program shows it, against the analyzer's stand-in.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' Showing the form runs its start-up, and the tests rely on the analyzer answering queries
    ''' once Show returns.
    ''' </summary>
    Private Shared Function Shown() As Form1
        Dim Form As New Form1
        Form.Show()
        Return Form
    End Function

    ''' <summary>
    ''' Reads a private instance field of the form by reflection; a wrong name makes GetField return
    ''' Nothing, so the call fails with NullReferenceException.
    ''' </summary>
    Private Shared Function Member(ByVal Form As Form1, ByVal Name As String) As Object
        Return GetType(Form1).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    ''' <summary>
    ''' Write queues one reply for each query part and Read takes the first; an unknown header still
    ''' queues an empty reply and leaves a -113 error, so a later SYST:ERR? returns that error.
    ''' </summary>
    Private Shared Function Query(ByVal Form As Form1, ByVal Header As String) As String
        'Asks the analyzer the form is connected to
        Dim UPV As UPx.Application = CType(Member(Form, "UPV"), UPx.Application)
        UPV.Write(Header)
        Return UPV.Read()
    End Function

    ''' <summary>
    ''' The graph must be selected first, because changing GraphComboBox loads that graph's own
    ''' settings and the values below then belong to it.
    ''' </summary>
    Private Shared Sub Include(ByVal Form As Form1, ByVal Graph As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal Label As String)
        Form.GraphComboBox.SelectedIndex = Graph
        Form.IncludeGraphCheckBox.Checked = True
        Form.WidthNumericUpDown.Value = Width
        Form.HeightNumericUpDown.Value = Height
        Form.GraphLabelCheckBox.Checked = True
        Form.GraphLabelTextBox.Text = Label
    End Sub

    ''' <summary>
    ''' A Windows Forms timer ticks only while a message loop runs, so it fires during the form's
    ''' modal dialogs; every 300 ms it closes the modal forms in OpenForms, and disposing it through
    ''' Using stops it.
    ''' </summary>
    Private Shared Function Answering() As Timer
        'Closes each message box that the form shows
        Dim Clock As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler Clock.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(Open) Open.Modal AndAlso Open.IsHandleCreated).ToList().ForEach(Sub(Open) Open.Close())
        Return Clock
    End Function

    <Fact>
    Public Sub StartConnectsToTheAnalyzer()
        Dim Form As Form1 = Shown()
        Assert.True(Form.Visible)
        Assert.Equal("ON", Query(Form, "SYSTem:DISPlay:SCPiupdate?"))
        Assert.StartsWith("0,", Query(Form, "Syst:Err?"))
        Form.Close()
        'Without the firmware the form closes and sends nothing over the dead connection
        Dim Settings As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UPV.txt")
        ' With UPV.txt renamed, InitTCP's ReadAllLines throws FileNotFoundException, which is how
        ' the analyzer looks unreachable.
        System.IO.File.Move(Settings, Settings & ".off")
        Try
            Using Answering()
                ' The form disposes itself while showing, so Shown returns an already disposed
                ' form.
                Assert.True(Shown().IsDisposed)
            End Using
        Finally
            ' The file is restored even when the assertion fails, so the other tests can still
            ' connect.
            System.IO.File.Move(Settings & ".off", Settings)
        End Try
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindowAndHandsBackTheAnalyzer()
        Dim Form As Form1 = Shown()
        Form.Button1.PerformClick()
        Assert.True(Form.IsDisposed)
        ' The analyzer object outlives the disposed form, and OFF shows that the form switched
        ' SCPI display updates off on closing.
        Assert.Equal("OFF", Query(Form, "SYSTem:DISPlay:SCPiupdate?"))
    End Sub

    <Fact>
    Public Sub GraphSettingsAreKeptForEachGraph()
        Dim Form As Form1 = Shown()
        Include(Form, 2, 800, 300, "Sweep 3")
        Form.XNumericUpDown.Value = 20
        Form.YNumericUpDown.Value = 30
        ' Graph 5 was never set, so it shows the defaults: not included, 600 by 450, no label and
        ' an X of 100.
        Form.GraphComboBox.SelectedIndex = 5
        Assert.False(Form.IncludeGraphCheckBox.Checked)
        Assert.Equal(600D, Form.WidthNumericUpDown.Value)
        Assert.Equal(450D, Form.HeightNumericUpDown.Value)
        Assert.Equal(String.Empty, Form.GraphLabelTextBox.Text)
        Assert.Equal(100D, Form.XNumericUpDown.Value)
        ' Returning to graph 2 restores all six values set for it earlier.
        Form.GraphComboBox.SelectedIndex = 2
        Assert.True(Form.WidthNumericUpDown.Enabled And Form.HeightNumericUpDown.Enabled)
        Assert.True(Form.IncludeGraphCheckBox.Checked And Form.GraphLabelCheckBox.Checked)
        Assert.Equal(New Decimal() {800, 300, 20, 30}, New Decimal() {Form.WidthNumericUpDown.Value, Form.HeightNumericUpDown.Value, Form.XNumericUpDown.Value, Form.YNumericUpDown.Value})
        Assert.Equal("Sweep 3", Form.GraphLabelTextBox.Text)
        Form.Close()
    End Sub

    <Fact>
    Public Sub CheckBoxesEnableTheirTextBoxes()
        Dim Form As Form1 = Shown()
        ' Each box is paired with the text box at the same index, and each pair is checked both
        ' ways.
        Dim Boxes() As CheckBox = {Form.CheckBox19, Form.CheckBox11, Form.CheckBox13, Form.CheckBox14, Form.CheckBox15, Form.CheckBox16, Form.CheckBox17, Form.CheckBox18}
        Dim Texts() As TextBox = {Form.TextBox6, Form.TextBox8, Form.TextBox9, Form.TextBox10, Form.TextBox11, Form.TextBox12, Form.TextBox13, Form.TextBox14}
        For Index As Integer = 0 To Boxes.Length - 1
            Boxes(Index).Checked = True
            Assert.True(Texts(Index).Enabled, Boxes(Index).Name)
            Boxes(Index).Checked = False
            Assert.False(Texts(Index).Enabled, Boxes(Index).Name)
        Next
        Form.Close()
    End Sub

    <Fact>
    Public Sub EachPrintoutCapturesTheGraphsAndStartsAgainOnPageOne()
        'Hardcopy through a preview controller: a wide graph is scaled down, the second goes on page 2
        Dim Form As Form1 = Shown()
        Include(Form, 0, 600, 450, "Sweep")
        Include(Form, 5, 1600, 1200, "FFT")
        Dim Report As PrintDocument = CType(GetType(Form1).GetProperty("RPT", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), PrintDocument)
        ' Two printouts in a row must each give two pages, so the page count has to start again
        ' from page one for each.
        For Each Printout As Integer In {1, 2}
            Dim Controller As New PreviewPrintController
            ' A PreviewPrintController renders the pages to memory, so no printer is used.
            Report.PrintController = Controller
            Form.Button5.PerformClick()
            Assert.Equal(2, Controller.GetPreviewPageInfo().Length)
        Next
        ' WriteHardcopy sizes the bitmap from HCOPY:GSIZE, so 1600 by 1200 shows that the form
        ' sent graph 5's width and height; Using releases the file lock that Image.FromFile holds.
        Using Hardcopy As Image = Image.FromFile("D:/UPV/HCOP05.bmp")
            Assert.Equal(New Size(1600, 1200), Hardcopy.Size)
        End Using
        ' Once the printout ends, the DISPLAY settings still show FFT as shown and SWE2 as not
        ' shown.
        Assert.Equal("ON", Query(Form, "DISPlay:FFT:SHOW?"))
        Assert.Equal("OFF", Query(Form, "DISPlay:SWE2:SHOW?"))
        Assert.Equal("'D:/UPV/Profiles/user.gpf'", Query(Form, "SYSTem:PROFile:FILE?"))
        Form.Close()
    End Sub

    <Fact>
    Public Sub HardcopyPrintsTheReportOnTheDefaultPrinter()
        Dim Form As Form1 = Shown()
        Form.TextBox1.Text = "Ann Operator"
        Form.TextBox3.Text = "Maker Inc"
        Form.CheckBox19.Checked = True
        Form.TextBox6.Text = "Left channel after repair"
        Form.CheckBox3.Checked = True 'Function Res., channel 1, at 3 digits
        Form.ComboBox1.Text = "3 d./0.1 dB"
        Form.CheckBox5.Checked = True 'Input Monitor, channel 2, at 4 digits
        Form.ComboBox2.Text = "4 d./0.01 dB"
        Form.CheckBox15.Checked = True
        Form.CheckBox11.Checked = True
        Include(Form, 0, 600, 450, "First graph")
        Include(Form, 7, 600, 450, "Waveform graph")
        ' This test depends on a default printer that writes PDF files into the PDF folder under
        ' the user profile.
        Dim Folder As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        System.IO.Directory.CreateDirectory(Folder)
        ' Subtracting one second allows for coarse file timestamps, so a PDF written at once is
        ' still counted as new.
        Dim Before As DateTime = DateTime.Now.AddSeconds(-1)
        Form.Button5.PerformClick()
        Form.Close()
        Dim Pdf As System.IO.FileInfo = Nothing
        Dim Deadline As DateTime = DateTime.Now.AddSeconds(60)
        ' Polls every 500 ms for at most 60 seconds, then stops with Pdf still Nothing.
        Do Until Pdf IsNot Nothing OrElse DateTime.Now > Deadline
            System.Threading.Thread.Sleep(500)
            Pdf = New System.IO.DirectoryInfo(Folder).GetFiles("*.pdf").Where(Function(File) File.LastWriteTime > Before).FirstOrDefault()
        Loop
        Assert.NotNull(Pdf)
        ' Waits a further second so the printer can finish writing the file before it is read.
        System.Threading.Thread.Sleep(1000)
        ' With "-" as the output, pdftotext writes to standard output and ends each page with a
        ' form feed, which the next line splits on.
        Dim Text As String = Process.Start(New ProcessStartInfo("pdftotext", """" & Pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
        Dim Pages() As String = Text.Split(ChrW(12))
        For Each Expected As String In {"Operator: Ann Operator", "Manufacturer: Maker Inc", "Left channel after repair", "Input Mon.", "Ch 1", "0.775 V", "-2.22 DBV", "First graph"}
            Assert.Contains(Expected, Pages(0))
        Next
        Assert.Contains("Waveform graph", Pages(1))
    End Sub

    <Fact>
    Public Sub AnAnalyzerErrorClosesTheWindowAndStopsThePrintout()
        Dim Form As Form1 = Shown()
        Include(Form, 5, 600, 450, "FFT")
        Dim Controller As New PreviewPrintController
        CType(GetType(Form1).GetProperty("RPT", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), PrintDocument).PrintController = Controller
        ' Deleting the old hardcopy means that only a new capture could make the file exist.
        System.IO.File.Delete("D:/UPV/HCOP05.bmp")
        Query(Form, "HCOPy:UNDEFined?") 'Leaves an error in the analyzer's queue
        Using Answering()
            ' The form reads the queued error, shows a message that Answering closes, and then
            ' closes itself.
            Form.Button5.PerformClick()
        End Using
        Assert.True(Form.IsDisposed)
        Assert.False(System.IO.File.Exists("D:/UPV/HCOP05.bmp"))
        Assert.Equal("OFF", Query(Form, "SYSTem:DISPlay:SCPiupdate?"))
    End Sub

    <Fact>
    Public Sub FormattedRoundsToTheChosenResolution()
        ' Formatted needs no connection, so the form is never shown.
        Dim Form As New Form1
        Dim Formatted As MethodInfo = GetType(Form1).GetMethod("Formatted", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim Cases(,) As String = {{"12.3456 V", "12.346 V"}, {"0.77463 V", "0.77463 V"}, {"-3.14159 DBV", "-3.142 DBV"}, {"1234567 HZ", "1E6 HZ"}, {"9.9E+40 V", "- - -"}, {"0 V", "0 V"}}
        For Index As Integer = 0 To Cases.GetLength(0) - 1
            ' The resolution is passed as a Byte because MethodInfo.Invoke does not widen an
            ' Integer to a Byte parameter.
            Assert.Equal(Cases(Index, 1), Formatted.Invoke(Form, New Object() {Cases(Index, 0), CByte(5)}))
        Next
        Form.Dispose()
    End Sub
End Class
