''' <summary>
''' Drives Form1 through its controls and checks the load texts, the status-bar clock, the WMI tree,
''' the saved report, the info dialog and the update check. Tests that need data first write a fixed
''' repository of two processors and one BIOS as wmi.mof into the program folder, then click
''' Button1, so the tree shows only those instances. Menu items are triggered with PerformClick.
''' Results are read from tree nodes, the report file or the status bar's third panel. The update
''' check is answered by a local HttpListener on the prefix of the configured UpdateUrl.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' The WMI query and the report both use this folder, so the tests read and write files here.
    ''' </summary>
    Private ReadOnly Programmordner As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
    ' Application.ProductVersion as the program's own code reads it.
    Private ReadOnly Programmversion As String = GetType(Form1).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyInformationalVersionAttribute), False)(0).InformationalVersion

    ' Two processors, one BIOS, no instance of any other class.
    Private Const Repository As String =
        "instance of Win32_Bios" & vbLf & "{" & vbLf & vbTab & "Caption = ""BIOS 7"";" & vbLf & vbTab & "Version = ""V7"";" & vbLf & "};" & vbLf &
        "instance of Win32_Processor" & vbLf & "{" & vbLf & vbTab & "Caption = ""CPU A"";" & vbLf & vbTab & "DeviceID = ""CPU0"";" & vbLf & "};" & vbLf &
        "instance of Win32_Processor" & vbLf & "{" & vbLf & vbTab & "Caption = ""CPU B"";" & vbLf & vbTab & "DeviceID = ""CPU1"";" & vbLf & "};" & vbLf

    ''' <summary>
    ''' Showing the form raises its Load event. Callers dispose the form through Using.
    ''' </summary>
    Private Function GeladeneForm() As Form1
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' The repository must be written before the click, because GetObject reads wmi.mof again on
    ''' each call.
    ''' </summary>
    Private Function GestarteteForm() As Form1
        ' Overwrites whatever an earlier test left, so every started form sees the same three
        ' instances.
        File.WriteAllText(Path.Combine(Programmordner, "wmi.mof"), Repository)
        Dim form As Form1 = GeladeneForm()
        form.Button1.PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub LoadShowsVersionDateTimeAndHint()
        Using form As Form1 = GeladeneForm()
            ' Title and version are joined with four spaces.
            Assert.Equal("HardSysInfo    Version: " & Programmversion, form.Text)
            Assert.Equal(CStr(Today), form.StatusBar1.Panels(0).Text)
            ' Accepts a time up to five seconds old, which covers the delay between Load and this
            ' line.
            Assert.InRange(CDate(form.StatusBar1.Panels(1).Text), TimeOfDay.AddSeconds(-5), TimeOfDay)
            Assert.Equal("Klick auf Start", form.StatusBar1.Panels(2).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClockTicksOnFormThread()
        ' A tick from another thread now throws instead of setting the panels.
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            Using form As Form1 = GeladeneForm()
                ' Clearing the panel makes the assertion prove that a tick set it again, not the
                ' Load.
                form.StatusBar1.Panels(1).Text = ""
                Dim ende As Date = Now.AddSeconds(2.5)
                Do While Now < ende
                    ' The test thread is the form's thread, so without pumping messages no tick
                    ' posted to it would run.
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                Loop
                Assert.InRange(CDate(form.StatusBar1.Panels(1).Text), TimeOfDay.AddSeconds(-5), TimeOfDay)
            End Using
        Finally
            ' The setting is process-wide, so it is reset even when the test fails.
            Control.CheckForIllegalCrossThreadCalls = False
        End Try
    End Sub

    <Fact>
    Public Sub StartFillsTreeFromRepository()
        Using form As Form1 = GestarteteForm()
            Dim nodes As TreeNodeCollection = form.TreeView1.Nodes
            ' Expected order: the private InfText entries, then "IP" and "Drucker".
            Dim InfText() As String = GetType(Form1).GetField("InfText", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
            Assert.Equal(InfText.Concat({"IP", "Drucker"}), nodes.Cast(Of TreeNode).Select(Function(n) n.Text))

            ' Two instances: a sub node each, with its own property lines.
            Dim prozessor As TreeNode = nodes(3)
            ' With two instances, each gets a sub node "Processor n", two spaces and its quoted
            ' Caption, with n counting from 0.
            Assert.Equal({"Processor 0  ""CPU A""", "Processor 1  ""CPU B"""}, prozessor.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            ' A sub node holds the trimmed MOF lines: the header and each property, without the
            ' braces.
            Assert.Equal({"instance of Win32_Processor", "Caption = ""CPU B"";", "DeviceID = ""CPU1"";"}, prozessor.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            ' One instance: its property lines straight under the class node.
            Assert.Equal({"instance of Win32_Bios", "Caption = ""BIOS 7"";", "Version = ""V7"";"}, nodes(2).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            ' No instance: an empty node.
            Assert.Empty(nodes(0).Nodes)

            ' MenuItem12 expands nested nodes too, and MenuItem13 collapses them again.
            form.MenuItem12.PerformClick()
            Assert.True(prozessor.IsExpanded AndAlso prozessor.Nodes(1).IsExpanded)
            form.MenuItem13.PerformClick()
            Assert.False(prozessor.IsExpanded OrElse prozessor.Nodes(1).IsExpanded)
        End Using
    End Sub

    <Fact>
    Public Sub SaveTreeViewWritesReportNextToProgram()
        Using form As Form1 = GestarteteForm()
            ' The report is named from the computer name plus "_HSI.txt".
            Dim bericht As String = Path.Combine(Programmordner, SystemInformation.ComputerName & "_HSI.txt")
            ' Deleting first ensures the lines read below come from this click.
            File.Delete(bericht)
            form.MenuItem6.PerformClick()

            Dim zeilen() As String = File.ReadAllLines(bericht)
            Assert.Equal(" Daten aus HardSysInfo --> Author: Jan Beispiel", zeilen(1))
            Assert.Equal(" ------------ Ende ------------", zeilen.Last())
            ' Every node's text in tree order, after the opening line.
            Dim zeile As Integer = Array.IndexOf(zeilen, " ------------ Beginn ------------")
            ' Each text is searched after the previous match. Lines in between, such as Caption,
            ' are skipped, so this checks order, not completeness.
            For Each text As String In {"Bios", "instance of Win32_Bios", "Version = ""V7"";", "Prozessor", "Processor 0  ""CPU A""", "DeviceID = ""CPU0"";", "Processor 1  ""CPU B""", "DeviceID = ""CPU1"";", "IP", "Drucker"}
                ' FindIndex gives -1 when the text is missing, which fails the check below.
                zeile = Array.FindIndex(zeilen, zeile + 1, Function(z) z.Trim() = text)
                Assert.True(zeile > 0, text)
            Next
            Assert.Equal("Datei " & SystemInformation.ComputerName & "_HSI.txt wurde erstellt!", form.StatusBar1.Panels(2).Text)
        End Using
    End Sub

    <Fact>
    Public Sub InfoShowsNameVersionAndAuthorUntilOk()
        ' A Windows Forms timer ticks on this thread while the dialog is open, every 100 ms.
        Using form As Form1 = GeladeneForm(), timer As New Timer With {.Interval = 100}
            Dim info As String = Nothing, offen As Boolean
            AddHandler timer.Tick,
                Sub()
                    ' ToArray copies OpenForms first, because closing a dialog changes that
                    ' collection.
                    For Each dialog As Form2 In Application.OpenForms.OfType(Of Form2)().ToArray()
                        ' The first tick records the label and presses OK. A Form2 still seen on a
                        ' later tick is closed and marked as left open.
                        If info Is Nothing Then
                            info = dialog.Label1.Text
                            dialog.Button1.PerformClick()
                        Else
                            ' OK left it open.
                            offen = True
                            dialog.Close()
                        End If
                    Next
                End Sub
            ' The timer starts before the click because the dialog is answered from its ticks
            ' while the click runs.
            timer.Start()
            form.MenuItem5.PerformClick()
            Assert.False(offen)
            Assert.Equal("HardSysInfo" & vbCrLf & "Version: " & Programmversion & vbCrLf & "Author: Jan Beispiel", info)
        End Using
    End Sub

    ' Serves the version once at the address of UpdateUrl while the update check runs.
    Private Function UpdateMeldung(ByVal version As String) As String
        Dim url As String = System.Configuration.ConfigurationManager.AppSettings("UpdateUrl")
        Using form As Form1 = GeladeneForm(), listener As New HttpListener
            ' The prefix is UpdateUrl up to and including its last slash, the form HttpListener
            ' requires.
            listener.Prefixes.Add(url.Substring(0, url.LastIndexOf("/") + 1))
            listener.Start()
            ' The server serves exactly one request on a pool thread while the click runs on the
            ' test thread.
            Dim server = Threading.Tasks.Task.Run(
                Sub()
                    Dim context As HttpListenerContext = listener.GetContext()
                    ' The body is the version plus a line feed, in ASCII.
                    Dim daten() As Byte = Text.Encoding.ASCII.GetBytes(version & vbLf)
                    context.Response.OutputStream.Write(daten, 0, daten.Length)
                    context.Response.Close()
                End Sub)
            form.MenuItem10.PerformClick()
            ' Wait returns false after 10 s instead of throwing, so the status text is read either
            ' way.
            server.Wait(10000)
            Return form.StatusBar1.Panels(2).Text
        End Using
    End Function

    <Fact>
    Public Sub UpdateCheckReportsNewerVersion()
        ' Major plus one makes a newer version. For example, 1.4.2 gives "2.0".
        Dim neuer As New Version(New Version(Programmversion).Major + 1, 0)
        Assert.Equal("Neue Version " & neuer.ToString() & " ist verfügbar!", UpdateMeldung(neuer.ToString()))
    End Sub

    <Fact>
    Public Sub UpdateCheckReportsOwnVersionAsNewest()
        ' Serving the program's own version should be reported as the newest.
        Assert.Equal("Version " & Programmversion & " ist die neueste Version", UpdateMeldung(Programmversion))
    End Sub

End Class
