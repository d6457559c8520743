' Stand-in for the UPV audio analyzer's remote-control library, as Printout uses it.
' The UPV and its firmware are a device: this is a plain stand-in, not a rebuild of either.
' The analyzer's state is a table of settings, loaded from UPV.txt beside the program.
Public Class Application
    Dim Settings As New Dictionary(Of String, String) 'Values by upper-case header
    Dim Replies As New Queue(Of String) 'Replies waiting for Read
    Dim Errors As New Queue(Of String) 'The error queue
    Dim Connected As Boolean 'Whether InitTCP has reached the analyzer

    Public Property Timeout As Integer

    Public Sub InitTCP(ByVal Host As String)
        'Runs UPV.txt, one command a line; a missing file is the analyzer that can't be reached
        Dim Lines() As String = System.IO.File.ReadAllLines(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UPV.txt"))
        Connected = True
        For Each Line As String In Lines
            Write(Line)
        Next
    End Sub

    Public Sub Write(ByVal Command As String)
        If Not Connected Then Throw New System.IO.IOException("Not connected to the analyzer")
        For Each Part As String In Command.Split(";"c)
            Part = Part.Trim()
            Dim Header As String = Part.Split(" "c)(0).ToUpper()
            If Header = "SYST:ERR?" Then
                Replies.Enqueue(If(Errors.Count > 0, Errors.Dequeue(), "0,""No error"""))
            ElseIf Header.EndsWith("?") Then
                Dim Value As String = Nothing
                If Not Settings.TryGetValue(Header.TrimEnd("?"c), Value) Then
                    Errors.Enqueue("-113,""Undefined header""")
                    Value = String.Empty
                End If
                Replies.Enqueue(Value)
            ElseIf Header = "HCOP:IMM" Then
                WriteHardcopy()
            ElseIf Header <> String.Empty AndAlso Not Header.StartsWith("*") Then 'Common commands change nothing
                Settings(Header) = Part.Substring(Header.Length).Trim()
            End If
        Next
    End Sub

    Public Function Read() As String
        If Replies.Count = 0 Then Throw New TimeoutException("No reply waiting")
        Return Replies.Dequeue()
    End Function

    Public Sub Close()
        Replies.Clear()
    End Sub

    Private Sub WriteHardcopy()
        'A white BMP of the size set by HCOPy:GSIZe, naming the graphs shown, to the file set by HCOPy:FILE
        Dim Size As String = Settings("HCOPY:GSIZE").Trim("'"c)
        Dim FileName As String = Settings("HCOPY:FILE").Trim("'"c)
        System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(FileName))
        Using Graph As New Bitmap(CInt(Size.Split("x"c)(0)), CInt(Size.Split("x"c)(1))), Drawing As Graphics = Graphics.FromImage(Graph), TextFont As New Font(FontFamily.GenericSansSerif, 16)
            Drawing.Clear(Color.White)
            Drawing.DrawRectangle(Pens.Black, 0, 0, Graph.Width - 1, Graph.Height - 1)
            Dim Y As Integer = 10
            For Each Setting As KeyValuePair(Of String, String) In Settings
                If Setting.Key.StartsWith("DISPLAY:") AndAlso Setting.Key.EndsWith(":SHOW") AndAlso Setting.Value.ToUpper() = "ON" Then
                    Drawing.DrawString(Setting.Key.Split(":"c)(1) & " " & Size, TextFont, Brushes.Black, 10, Y)
                    Y += 30
                End If
            Next
            Graph.Save(FileName, Imaging.ImageFormat.Bmp)
        End Using
    End Sub
End Class
