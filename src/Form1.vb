' Collects hardware and system data through WMI, shows it in a tree, and can export that tree as
' an indented text file next to the executable. StartProgramm sets the form to a compact size and
' calls SystemInfo. SystemInfo queries each Win32_ class named in Inf, asks CaptionInfo for that
' class's instance count, and fills TreeView1 with class, instance and property nodes before
' adding IP addresses and printers. For export, CallRecursive and PrintRecursive flatten the tree
' into MyArray, with ArZa as the last used index, and HardSysInfoDrucken formats those entries by
' recognising top-level labels and instance prefixes. Form1_Load closes a second copy of the same
' executable, and menu items, progress bars and the tray icon are switched on and off to mark
' whether data has been collected.
Imports System.IO
Imports System.Management
Imports System.Math
Imports Microsoft.Win32
Imports System.Net

Public Class Form1

    Public Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' WMI class suffixes queried as Win32_ plus the entry. InfText supplies the tree label for the
    ''' same index, so both arrays must keep 21 entries in the same order, and anzin must stay their
    ''' last index.
    ''' </summary>
    Dim Inf() As String = {"Account", "ComputerSystem", "Bios", "Processor", _
    "Process", "LogicalDisk", "FloppyDrive", "DiskDrive", "Keyboard", _
    "PhysicalMemory", "BaseBoard", "PointingDevice", "NetworkAdapter", _
    "NetworkAdapterConfiguration", "SystemSlot", "OperatingSystem", _
    "VideoController", "USBController", "SerialPortConfiguration", _
    "ParallelPort", "SCSIController"}

    Dim InfText() As String = {"Account", "ComputerSystem", "Bios", _
    "Prozessor", "Ausgef. Anwendungen", "Alle Laufwerke", "Floppy Laufwerk", _
    "Harddisk", "Tastatur", "Speicher", "Motherboard", "Maus", "Netzwerk", _
    "Netzwerk Adapter Configuration", "Steckplätze", "Betriebssystem", _
    "Grafikkarte", "USB Controller", "Serial Port Configuration", _
    "Parallel Port", "SCSI Controller"}

    ''' <summary>
    ''' Last filled index of MyArray during export; PrintRecursive increments before storing, so
    ''' node texts sit in slots 1 to ArZa.
    ''' </summary>
    Dim ArZa As Integer
    ''' <summary>
    ''' Resized by ReDim Preserve in PrintRecursive on every node, so this initial bound only lasts
    ''' until the first export.
    ''' </summary>
    Dim MyArray(5) As String
    Dim VirtualScreen As String = System.Windows.Forms.SystemInformation.VirtualScreen.ToString
    Dim ComputerName As String = System.Windows.Forms.SystemInformation.ComputerName
    Dim UserDomainName As String = System.Windows.Forms.SystemInformation.UserDomainName
    Dim UserName As String = System.Windows.Forms.SystemInformation.UserName
    ''' <summary>
    ''' Rectangle text has the form {X=0,Y=0,Width=1920,Height=1080}, so splitting at = puts "1080}"
    ''' in index 4, and splitting that at } leaves the virtual screen height "1080" in
    ''' FeldArray02(0), used as the upper bound for the form height.
    ''' </summary>
    Dim FeldArray01() As String = Split(VirtualScreen, "=")
    Dim FeldArray02() As String = Split(FeldArray01(4), "}")
    ''' <summary>
    ''' Read by Form1_Resize, which forces a minimum height of 504 only while this is 0; Load,
    ''' StartProgramm and SystemInfo set it to 1, so the 140-pixel compact layout is accepted.
    ''' </summary>
    Dim form1hoehe As Integer
    ''' <summary>
    ''' Last index into Inf and InfText; also the maximum of ProgressBar1, whose value is the
    ''' current class index in SystemInfo.
    ''' </summary>
    Dim anzin As Integer = 20
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Continue only if no other process runs from the same executable; otherwise this window
        ' closes at once.
        If PrevInstance() Is Nothing Then
            ' These two menu items stay disabled until SystemInfo has filled the tree and
            ' re-enables them at its end.
            MenuItem2.Enabled = False
            MenuItem6.Enabled = False
            CreateTimer()
            With StatusBar1
                ' Panels are filled here directly because the timer's first tick comes only a
                ' second later.
                .Panels(0).Text = Today
                .Panels(1).Text = TimeOfDay
            End With
            form1hoehe = 1
            Me.Width = 548
            Me.Height = 140
            ProgressBar1.Visible = False
            ProgressBar2.Visible = False
            Me.Text = "HardSysInfo    " & "Version: " & Application.ProductVersion
        Else
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The timer ticks every 1000 ms on the form's thread and refreshes the date and time panels.
    ''' </summary>
    Private Sub CreateTimer()
        ' StatusBar mit Datum und Zeit
        Dim StatusBarTimer As New System.Timers.Timer()
        StatusBarTimer.Interval = 1000
        StatusBarTimer.SynchronizingObject = Me
        StatusBarTimer.Enabled = True
        AddHandler StatusBarTimer.Elapsed, AddressOf StatusBarTimer_Elapsed
    End Sub
    Private Sub StatusBarTimer_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs)
        ' StatusBar mit Datum und Zeit
        With StatusBar1
            .Panels(0).Text = Today
            .Panels(1).Text = TimeOfDay
        End With
    End Sub
    Sub SystemInfo()
        Dim strDrucker As String
        Dim ad() As IPAddress
        Dim Wert As Integer = 0
        Dim objItem01, colItems, objWMIService As Object
        Dim NodeInf As TreeNode
        ' Handling of System properties
        Dim strTab As String = vbTab
        ' Resume Next turns a failing GetObject into an Err number instead of an exception, so
        ' missing WMI is reported and collection stops before any node is added; GoTo 0 restores
        ' normal exceptions afterwards.
        On Error Resume Next
        objWMIService = GetObject("winmgmts:")
        If Err.Number <> 0 Then
            MsgBox("WMI ist nich Aktiv!")
            Exit Sub
        End If
        On Error GoTo 0
        Dim zaehler As Integer = 0
        Dim ZaehlerInMeldung As Integer = 0

        For Wert = 0 To anzin

            Me.ProgressBar1.Value = Wert
            StatusBar1.Panels(2).Text = Inf(Wert)

            objWMIService = GetObject("winmgmts:")
            ' Top nodes are added in index order, so TreeView1.Nodes(Wert) below is this class
            ' node only if the tree was empty before the first pass; StartProgramm hides Button1
            ' and disables both start menu items before calling this.
            NodeInf = TreeView1.Nodes.Add(InfText(Wert))

            colItems = objWMIService.ExecQuery _
                ("select * from Win32_" & Inf(Wert))

            ' CaptionInfo repeats the query and returns the captions, then " ; ; ; ; ", then the
            ' instance count. A result ending in "; 3" splits so that its last piece, trimmed,
            ' gives anzahlCap01 = "3".
            Dim CaptionInfofeld() As String = Split(CaptionInfo(Wert), ";")
            Dim anzahlCap01 As Object = Trim(CaptionInfofeld(CaptionInfofeld.Length - 1))

            For Each objItem01 In colItems

                zaehler = 0

                ' With more than one instance, each gets its own child node, numbered from 0 by
                ' ZaehlerInMeldung and labelled with the split piece of that number. With a single
                ' instance NodeInf stays the class node, and properties hang directly under it.
                If anzahlCap01 > 1 Then
                    NodeInf = TreeView1.Nodes(Wert).Nodes.Add((Inf(Wert)) & " " & ZaehlerInMeldung & " " & CaptionInfofeld(ZaehlerInMeldung))
                    ZaehlerInMeldung = ZaehlerInMeldung + 1
                End If

                ' getObjectText_ yields the instance's MOF text, whose property lines are indented
                ' with tabs, so each piece after the first holds one property line.
                Dim somearr() As String = Split(objItem01.getObjectText_, strTab) 'diese Zeile hat mich 'ne Menge Hirnschmalz gekostet

                'Eigenschaften()
                somearr(0) = Mid(somearr(0), 2, Len(somearr(0)) - 3)
                ' With the line above, this cuts one leading character from the first piece and
                ' three trailing characters from the last before the pieces become nodes.
                somearr(somearr.Length - 1) = Mid(somearr(somearr.Length - 1), 1, Len(somearr(somearr.Length - 1)) - 3)
                'ProgressBarAnzahl
                ProgressBar2.Maximum = somearr.Length + 1
                For zaehler = 0 To somearr.Length - 1
                    ' Each piece loses its final character and surrounding spaces before becoming
                    ' a property node.
                    NodeInf.Nodes.Add(Trim(Strings.Left(somearr(zaehler), Len(somearr(zaehler)) - 1)))
                    ProgressBar2.Value = zaehler + 1
                Next

            Next

            ' Reset before the next class so its progress and per-instance numbering start again
            ' from zero.
            ProgressBar2.Minimum = 0
            ProgressBar2.Maximum = 0
            anzahlCap01 = 0
            ZaehlerInMeldung = 0

        Next

        objItem01 = Nothing

        ' IP
        Dim antwort As IPHostEntry = Dns.GetHostByName(Dns.GetHostName())
        ' Addresses come from resolving the local host name; each one becomes a child of the IP
        ' node.
        ad = antwort.AddressList
        StatusBar1.Panels(2).Text = "IP"
        Dim NodePCIP As TreeNode
        NodePCIP = TreeView1.Nodes.Add("IP")
        For Each ip As IPAddress In ad
            NodePCIP.Nodes.Add((ip.ToString))
        Next

        ' Drucker
        Dim NodePDruck As TreeNode
        NodePDruck = TreeView1.Nodes.Add("Drucker")
        StatusBar1.Panels(2).Text = "Drucker"

        ' InstalledPrinters enumerates printer names as strings, each added under the Drucker
        ' node.
        For Each strDrucker In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            NodePDruck.Nodes.Add(strDrucker)
        Next

        '____________________________________________________________________
        form1hoehe = 1

        ProgressBar1.Visible = False
        ProgressBar2.Visible = False
        Button1.Visible = False

        ' The tree takes the form height minus 80, leaving room for menu and status bar;
        ' Form1_Resize recomputes this when the height changes below.
        TreeView1.Height = Me.Height - 80

        StatusBar1.Panels(2).Text = ""

        ' Height is clamped between 504 and ten pixels below the virtual screen height, so on a
        ' 1080-pixel screen the form ends up between 504 and 1070.
        If Me.Height < 504 Then Me.Height = 504
        If Me.Height > FeldArray02(0) - 10 Then Me.Height = FeldArray02(0) - 10
        ' Export and the tray icon become available only now, because both depend on the filled
        ' tree.
        MenuItem2.Enabled = True
        MenuItem6.Enabled = True
        NotifyIcon1.Visible = True
    End Sub
    ''' <summary>
    ''' Runs the class query a second time and scans every property line of every instance. Keys
    ''' starting with "instanc" (the MOF header of each instance) are counted, with late binding
    ''' treating Nothing + 1 as 1. Caption values are appended one after another without a
    ''' separator. The result ends with " ; ; ; ; " and the count, so splitting at ";" leaves the
    ''' count as the last piece.
    ''' </summary>
    Function CaptionInfo(ByVal Wert As Integer) As String
        Dim zaehler As Integer = 0
        Dim objItem, objwmiCap, colItems01, objWMIService As Object
        Dim strTab As String = vbTab
        Dim somearr() As String
        Dim asum1() As String
        Dim captions As Object
        objWMIService = GetObject("winmgmts:")

        colItems01 = objWMIService.ExecQuery("select * from Win32_" & Inf(Wert))
        For Each objItem In colItems01

            zaehler = 0

            somearr = Split(objItem.getObjectText_, strTab) 'diese Zeile hat mich 'ne Menge Hirnschmalz gekostet

            'Eigenschaften()
            somearr(0) = Mid(somearr(0), 2, Len(somearr(0)) - 3)
            somearr(somearr.Length - 1) = Mid(somearr(somearr.Length - 1), 1, Len(somearr(somearr.Length - 1)) - 3)
            'Ergebnis in Arrays übertragen
            For zaehler = 0 To somearr.Length - 1
                ' Same trimming as in SystemInfo, then a split at = so asum1(0) is the key and
                ' asum1(1) the value.
                asum1 = Split(Trim(Strings.Left(somearr(zaehler), Len(somearr(zaehler)) - 1)), "=")
                ' Only the first seven characters of the key are compared, which is enough to tell
                ' the header from Caption.
                Select Case Mid(Trim(asum1(0)), 1, 7)
                    Case "instanc"
                        objwmiCap = objwmiCap + 1
                    Case "Caption"
                        captions &= asum1(1)
                End Select

            Next


        Next

        CaptionInfo = captions & " ; ; ; ; " & objwmiCap

    End Function

    ''' <summary>
    ''' Width stays fixed at 548 on every resize, the tree follows the form's size, and the height
    ''' is capped ten pixels below the virtual screen height.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Width = 548
        TreeView1.Height = Me.Height - 80
        TreeView1.Width = Me.Width - 8

        If form1hoehe = 0 AndAlso Me.Height < 504 Then Me.Height = 504  ' mondte sonst mal Fehlermeldung
        ' FeldArray02(0) is text; late binding converts it to a number for the subtraction and
        ' comparison.
        If Me.Height > FeldArray02(0) - 10 Then Me.Height = FeldArray02(0) - 10
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        StatusBar1.Panels(2).Text = e.Node.Text
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Dim AppInfo As New Form2
        AppInfo.ShowDialog()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' The newest version's number is read as plain text from the address UpdateUrl in App.config.
        Try
            Dim neueVersion As String = New WebClient().DownloadString(System.Configuration.ConfigurationManager.AppSettings("UpdateUrl")).Trim()
            ' Version compares component by component, so "1.10" ranks above "1.9"; a malformed
            ' string or failed download throws and ends in the message box.
            If New Version(neueVersion) > New Version(Application.ProductVersion) Then
                StatusBar1.Panels(2).Text = "Neue Version " & neueVersion & " ist verfügbar!"
            Else
                StatusBar1.Panels(2).Text = "Version " & Application.ProductVersion & " ist die neueste Version"
            End If
        Catch exc As Exception
            MessageBox.Show(exc.Message, " Update nicht möglich ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    ''' <summary>
    ''' Finds another process with the same name but a different Id whose main module has the same
    ''' file path, so copies started from other folders are not counted. Returns the first match, or
    ''' Nothing when there is none.
    ''' </summary>
    Public Shared Function PrevInstance() As Process
        Dim current As Process = System.Diagnostics.Process.GetCurrentProcess()
        Dim processes As Process()
        processes = System.Diagnostics.Process.GetProcessesByName(current.ProcessName)

        Dim process As Process
        For Each process In processes
            If process.Id <> current.Id Then
                If process.MainModule.FileName = current.MainModule.FileName Then
                    Return process
                End If
            End If
        Next
        Return Nothing
    End Function

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Writes MyArray to ComputerName_HSI.txt in the executable's folder, replacing any existing
    ''' file because of FileMode.Create. MyArray and ArZa must be filled by CallRecursive first, as
    ''' MenuItem6_Click does.
    ''' </summary>
    Public Sub HardSysInfoDrucken()
        Dim s As String = ApplicationPath() & "\"
        ' FileStream-Objekt erzeugen (Datei wird dabei geöffnet)
        Dim fs As New FileStream(s & ComputerName & "_HSI.txt", FileMode.Create)
        ' StreamWriter-Objekt erzeugen, siehe MSDN
        Dim sw As New StreamWriter(fs)

        sw.WriteLine(" ")
        sw.WriteLine(" " & "Daten aus HardSysInfo --> Author: Jan Beispiel")
        sw.WriteLine(" " & "HardSysInfo Version " & Application.ProductVersion)
        'vom User
        sw.WriteLine(" ")
        sw.WriteLine("    " & "VirtualScreen  " & VirtualScreen)
        sw.WriteLine("    " & "ComputerName   " & ComputerName)
        sw.WriteLine("    " & "UserDomainName " & UserDomainName)
        sw.WriteLine("    " & "UserName       " & UserName)
        'Datum und Zeit
        sw.WriteLine(" ")
        sw.WriteLine(" ------------ Beginn " & "------------")
        sw.WriteLine(" " & Today & "     " & TimeOfDay)

        Dim i As Integer
        Dim Leerz1, Leerz3 As String
        For i = 0 To ArZa
            ' Top-level labels (the German class labels plus IP and Drucker) get a separator block
            ' and a three-space indent.
            Select Case MyArray(i)
                Case "Prozessor", "Arbeitsoberfl.-Desktop", _
                    "Alle Laufwerke", "Floppy Laufwerk", "Harddisk", "Tastatur", _
                    "Speicher", "Motherboard", "Maus", "Netzwerk", _
                    "Netzwerk Adapter Configuration", "Steckplätze", "Betriebssystem", _
                    "Grafikkarte", "USB Controller", "IP", "Bios", "Ausgef. Anwendungen", "Drucker", _
                    "Serial Port Configuration", "Parallel Port", "SCSI Controller"

                    sw.WriteLine(" ")
                    sw.WriteLine(" " & "-------------------------------------------")
                    sw.WriteLine(" " & "+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+-+")
                    sw.WriteLine(" " & "-------------------------------------------")
                    sw.WriteLine(" ")
                    Leerz1 = "   "
                Case Else

                    Leerz1 = ""
            End Select

            Dim ss() As String
            ss = Split(MyArray(i), " ")

            ' Instance nodes start with the WMI class name followed by their number, so the first
            ' word identifies them; they get a tilde line and six extra spaces. Under "Harddisk",
            ' "DiskDrive 0 ..." is written after 8 spaces, a property line after 2, and the label
            ' itself after 5.
            If ss(0) = "Processor" Or ss(0) = "Desktop" Or _
                ss(0) = "LogicalDisk" Or ss(0) = "FloppyDrive" Or _
                ss(0) = "DiskDrive" Or ss(0) = "Keyboard" Or ss(0) = "PhysicalMemory" Or _
                ss(0) = "BaseBoard" Or ss(0) = "SCSIController" Or _
                ss(0) = "PointingDevice" Or ss(0) = "NetworkAdapter" Or ss(0) = "NetworkAdapterConfiguration" Or _
                ss(0) = "SystemSlot" Or ss(0) = "OperatingSystem" Or ss(0) = "SerialPortConfiguration" Or _
                ss(0) = "ParallelPort" Or ss(0) = "VideoController" Or ss(0) = "Process" Or _
                ss(0) = "Account" Or ss(0) = "USBController" Then

                sw.WriteLine("   " & "~~~~~~~~~~~~~~~~~~~~~~~~")

                sw.WriteLine(" ")
                Leerz3 = "      "
            Else
                Leerz3 = ""

            End If

            sw.WriteLine(Leerz1 & Leerz3 & "  " & MyArray(i))

        Next

        sw.WriteLine(" ")
        sw.WriteLine(" ------------ Ende " & "------------")
        ' StreamWriter schließen
        sw.Close()
        StatusBar1.Panels(2).Text = "Datei " & ComputerName & "_HSI.txt wurde erstellt!"
        ' Re-enables the export item that MenuItem6_Click disabled while writing.
        MenuItem6.Enabled = True

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        StatusBar1.Panels(2).Text = "Datei " & ComputerName & "_HSI.txt wird erstellt!"
        MenuItem6.Enabled = False
        ' Resetting ArZa makes PrintRecursive refill MyArray from slot 1 and resize it to the
        ' current tree.
        ArZa = 0
        CallRecursive(TreeView1)
        HardSysInfoDrucken()
    End Sub

    ''' <summary>
    ''' Visits depth-first with each parent before its children, so in the export every property
    ''' follows its instance and every instance follows its class. The array grows one slot per
    ''' node, copied on each ReDim Preserve.
    ''' </summary>
    Private Sub PrintRecursive(ByVal n As TreeNode)
        Dim tn As TreeNode
        ' Debug output appears only in debug builds.
        Debug.WriteLine(n.Text)

        ArZa = ArZa + 1
        ReDim Preserve MyArray(ArZa)

        MyArray(ArZa) = n.Text  ' variable in array laden

        For Each tn In n.Nodes
            PrintRecursive(tn)
        Next
    End Sub

    Private Sub CallRecursive(ByVal aTreeView As TreeView)
        Dim n As TreeNode
        For Each n In aTreeView.Nodes
            PrintRecursive(n)
        Next
    End Sub

    Function ApplicationPath() As String
        ' Folder of the running assembly; the export and MenuItem9_Click both build the file path
        ' from it, so they refer to the same file.
        ApplicationPath = New FileInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).Directory.FullName
    End Function

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        'Help
        StatusBar1.Panels(2).Text = "Noch nicht Programmiert"
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Dim textDatei As String

        ' Same path that HardSysInfoDrucken writes to.
        textDatei = ApplicationPath() & "\" & ComputerName & "_HSI.txt"
        If System.IO.File.Exists(textDatei) Then
            FileOpen(textDatei)
        Else
            MessageBox.Show(" Datei existiert nicht! ", "HardSysInfo", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Sub FileOpen(ByVal DatOpen)
        Try
            ' If Notepad cannot be started, Start throws, and the exception message is shown
            ' instead.
            Process.Start("notepad.exe", DatOpen)
        Catch exc As Exception
            MessageBox.Show(exc.Message, " Notepad.exe ist nicht vorhanden ", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        StartProgramm()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        StartProgramm()
    End Sub

    ''' <summary>
    ''' Shared by Button1 and both start menu items. Sets the compact 548x140 layout with progress
    ''' bars 508 wide, blocks further starts, hides the tray icon, then runs SystemInfo
    ''' synchronously on the form's thread.
    ''' </summary>
    Sub StartProgramm()
        Me.Width = 548
        Me.Height = 140
        ProgressBar1.Visible = True
        ProgressBar2.Visible = True
        ProgressBar1.Width = Me.Width - 40
        ProgressBar2.Width = Me.Width - 40
        ' The maximum equals the last class index, so the bar is full on the final class.
        ProgressBar1.Maximum = anzin
        form1hoehe = 1
        Button1.Visible = False
        StatusBar1.Panels(2).Text = "Programm gestartet"
        MenuItem11.Enabled = False
        MenuItem14.Enabled = False
        NotifyIcon1.Visible = False
        SystemInfo()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        TreeView1.ExpandAll()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        TreeView1.CollapseAll()
    End Sub

    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        StartProgramm()
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Me.Close()
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        Dim AppInfo As New Form2
        Me.Focus()
        AppInfo.ShowDialog()
    End Sub

End Class
