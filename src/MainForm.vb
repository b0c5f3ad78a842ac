' Gathers local hardware figures through WMI queries and DriveInfo, shows them in a prebuilt tree
' view, and checks them against the minimums of a Windows edition picked in a combo box. Loading
' runs once from the constructor as a chain: operating system, processor, memory, disks, then
' video, and each stage calls the next only after it succeeds. From the processor stage on, a
' failure disables the detect button, shows a message and ends the chain. The stages fill the
' Local fields, the combo box fills the Win fields, and the detect button compares the two sets.
Imports System.Management
Imports System.IO

Public Class MainForm
    Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent because every loader writes into tree nodes that the
        ' designer code creates.
        LoadLocalDetails()
    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Expands every node so all collected values show without clicking.
        tvCollection.ExpandAll()

    End Sub

    Sub LoadLocalDetails()

        LoadWindowsDetails()

    End Sub

    Sub LoadWindowsDetails()

        Try
            Dim strName As String = Nothing
            Dim strLocale As String = Nothing
            Dim moSearcher As New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
            ' When several instances come back, the last one's values are kept. The name is cut at
            ' the first bar and only the part before it is shown.
            For Each moReturn As ManagementObject In moSearcher.Get()
                strName = moReturn("Name").ToString.Split("|".ToCharArray)(0)
                strLocale = moReturn("Locale").ToString
            Next moReturn
            tvCollection.Nodes(0).Nodes(0).Text = "Name: " & strName
            tvCollection.Nodes(0).Nodes(1).Text = "UserName: " & SystemInformation.UserName
            LoadProcessorDetails()
        Catch ex As Exception
            ' An operating system failure still starts the processor stage, so the later stages
            ' run anyway.
            LoadProcessorDetails()
        End Try

    End Sub

    Sub LoadProcessorDetails()

        Dim strCPUName As String = Nothing
        Dim strProcSpeed As String = Nothing
        Dim strCores As String = Nothing

        Try
            Dim moSearcher As New ManagementObjectSearcher("SELECT * FROM Win32_Processor")
            ' On machines with several processors, only the last instance's name, speed and
            ' logical processor count survive the loop.
            For Each moReturn As ManagementObject In moSearcher.Get()
                strCPUName = moReturn.GetPropertyValue("Name").ToString
                strProcSpeed = moReturn.GetPropertyValue("MaxClockSpeed").ToString
                strCores = moReturn.GetPropertyValue("NumberOfLogicalProcessors").ToString
            Next moReturn

            tvCollection.Nodes(1).Nodes(0).Text = "Name: " & strCPUName
            tvCollection.Nodes(1).Nodes(1).Text = "Speed: " & strProcSpeed & " MHz"
            tvCollection.Nodes(1).Nodes(2).Text = "Cores: " & strCores

            ' Implicit String to Integer conversion, for example "2400" becomes 2400. A
            ' non-numeric value throws here and lands in the Catch below.
            LocalCPU = strProcSpeed

            LoadRamDetails()

        Catch ex As Exception

            btnDetect.Enabled = False

            MsgBox("Error produced while collecting processor information!")

        End Try

    End Sub

    Sub LoadRamDetails()

        LocalRAM = 0
        ' Both are Strings set from 0. The + with a Val result makes VB add the values as numbers,
        ' so strCapacity ends up holding the summed byte count as text.
        Dim strCapacity As String = 0
        Dim strRamType As String = 0

        Try
            Dim moSearcher As New ManagementObjectSearcher("SELECT * FROM Win32_PhysicalMemory")
            For Each moReturn As ManagementObject In moSearcher.Get()
                ' Sums capacity across all modules, for example two modules of 2147483648 bytes
                ' give 4294967296.
                strCapacity += Val(moReturn.GetPropertyValue("Capacity").ToString)
                strRamType = moReturn.GetPropertyValue("MemoryType").ToString
            Next moReturn
            ' Bytes to MB, rounded to two places and then to a whole number, for example
            ' 4294967296 gives 4096.
            LocalRAM = Math.Round(Math.Round(Val(strCapacity) / 1024 / 1024, 2))

            tvCollection.Nodes(2).Nodes(0).Text = "Size: " & LocalRAM & " MB"

            ' The string is compared to the number as a number. Only codes 21 and 24 get a name,
            ' and every other code shows Unknown. The code used is from the last module in the
            ' loop.
            If strRamType = 21 Then
                tvCollection.Nodes(2).Nodes(1).Text = "Type: DDR2"
            ElseIf strRamType = 24 Then
                tvCollection.Nodes(2).Nodes(1).Text = "Type: DDR3"
            Else
                tvCollection.Nodes(2).Nodes(1).Text = "Type: Unknown"
            End If

            LoadHDDDetails()

        Catch ex As Exception

            btnDetect.Enabled = False

            MsgBox("Error produced while collecting physical memory information!")

        End Try

    End Sub

    Sub LoadHDDDetails()

        Try
            Dim dsDrives As DriveInfo() = DriveInfo.GetDrives
            Dim strTotalSize As String = 0
            Dim strDriveSize As String = Nothing
            ' Only drives that are ready and of Fixed type count, so removable, network and
            ' optical drives are left out of the total.
            For Each siDrive As DriveInfo In dsDrives
                If siDrive.IsReady Then
                    If siDrive.DriveType = DriveType.Fixed Then
                        strTotalSize += siDrive.TotalSize
                        ' Bytes to GB with two decimals, for example 500107862016 gives "465.76
                        ' GB".
                        strDriveSize = Format(siDrive.TotalSize / 1024 / 1024 / 1024, "#0.00") & " GB"
                        Dim tNode As New TreeNode(siDrive.VolumeLabel & " (" & strDriveSize & ")")
                        tNode.StateImageIndex = 11
                        ' Each drive is appended under the disk node, after the existing first
                        ' child, which stays at index 0 for the total line below.
                        tvCollection.Nodes(3).Nodes.Add(tNode)
                    End If
                End If
            Next siDrive

            ' The formatted text goes into an Integer field, so "465.76" is stored as 466, and
            ' that whole number is what the tree and the comparison show.
            LocalHDD = Format(strTotalSize / 1024 / 1024 / 1024, "#0.00")

            tvCollection.Nodes(3).Nodes(0).Text = "Total Size: " & LocalHDD & " GB"

            LoadVGADetails()

        Catch ex As Exception

            btnDetect.Enabled = False

            MsgBox("Error produced while collecting hard disk information!")

        End Try
    End Sub

    ''' <summary>
    ''' Stay at 0 when their stage fails or never runs, so the comparison then sees 0 for that
    ''' component.
    ''' </summary>
    Dim LocalCPU As Integer = 0
    Dim LocalRAM As Integer = 0
    Dim LocalHDD As Integer = 0
    Dim LocalVGA As Integer = 0

    Sub LoadVGADetails()

        Dim strName As String = Nothing
        Dim strRAM As String = Nothing

        Try
            Dim moSearcher As New ManagementObjectSearcher("SELECT * FROM Win32_VideoController")
            ' With several video controllers, only the last one's name and adapter memory are
            ' kept.
            For Each moReturn As ManagementObject In moSearcher.Get()
                strName = moReturn.GetPropertyValue("Name").ToString
                strRAM = moReturn.GetPropertyValue("AdapterRAM").ToString
            Next moReturn

            tvCollection.Nodes(4).Nodes(0).Text = "Name: " & strName

            ' Bytes to whole MB, for example 1073741824 gives 1024.
            LocalVGA = Math.Round(Math.Round(Val(strRAM.ToString) / 1024 / 1024, 2))

            tvCollection.Nodes(4).Nodes(1).Text = "RAM: " & LocalVGA & " MB"

        Catch ex As Exception

            btnDetect.Enabled = False

            MsgBox("Error produced while collecting video card information!")

        End Try

    End Sub

    ''' <summary>
    ''' Minimum requirements for the selected edition: CPU in MHz, RAM and video memory in MB, disk
    ''' in GB. They are 0 until an edition is matched, so before that every check passes.
    ''' </summary>
    Dim WinCPU As Integer = 0
    Dim WinRAM As Integer = 0
    Dim WinHDD As Integer = 0
    Dim WinVGA As Integer = 0

    ''' <summary>
    ''' Fires on every text change, including partial typing. Text that matches no edition pops a
    ''' message and leaves the previous minimums unchanged.
    ''' </summary>
    Private Sub cbWindowsEdition_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbWindowsEdition.TextChanged

        If cbWindowsEdition.Text = "Windows XP Home Edition" Then
            WinCPU = 300
            WinVGA = 64
            WinRAM = 128
            WinHDD = 2
        ElseIf cbWindowsEdition.Text = "Windows XP Professional Edition" Then
            WinCPU = 300
            WinVGA = 64
            WinRAM = 128
            WinHDD = 2
        ElseIf cbWindowsEdition.Text = "Windows XP Media Center Edition" Then
            WinCPU = 1600
            WinVGA = 128
            WinRAM = 256
            WinHDD = 60
        ElseIf cbWindowsEdition.Text = "Windows XP Professional x64 Edition" Then
            WinCPU = 1000
            WinVGA = 128
            WinRAM = 1024
            WinHDD = 2
        ElseIf cbWindowsEdition.Text = "Windows Vista Home Basic" Then
            WinCPU = 800
            WinRAM = 512
            WinVGA = 32
            WinHDD = 20
        ElseIf cbWindowsEdition.Text = "Windows Vista Home Premium" Then
            WinCPU = 1000
            WinRAM = 1024
            WinVGA = 128
            WinHDD = 40
        ElseIf cbWindowsEdition.Text = "Windows Vista Business" Then
            WinCPU = 1000
            WinRAM = 1024
            WinVGA = 128
            WinHDD = 40
        ElseIf cbWindowsEdition.Text = "Windows Vista Enterprise" Then
            WinCPU = 1000
            WinRAM = 1024
            WinVGA = 128
            WinHDD = 40
        ElseIf cbWindowsEdition.Text = "Windows Vista Ultimate" Then
            WinCPU = 1000
            WinRAM = 1024
            WinVGA = 128
            WinHDD = 40
        ElseIf cbWindowsEdition.Text = "Windows 7 Home Basic" Then
            WinCPU = 1000
            WinVGA = 128
            WinRAM = 1024
            WinHDD = 16
        ElseIf cbWindowsEdition.Text = "Windows 7 Home Premium" Then
            WinCPU = 1000
            WinVGA = 128
            WinRAM = 1024
            WinHDD = 16
        ElseIf cbWindowsEdition.Text = "Windows 7 Professional" Then
            WinCPU = 1000
            WinVGA = 128
            WinRAM = 1024
            WinHDD = 16
        ElseIf cbWindowsEdition.Text = "Windows 7 Enterprise" Then
            WinCPU = 1000
            WinVGA = 128
            WinRAM = 1024
            WinHDD = 16
        ElseIf cbWindowsEdition.Text = "Windows 7 Ultimate" Then
            WinCPU = 1000
            WinVGA = 128
            WinRAM = 1024
            WinHDD = 16
        Else
            MsgBox("Unknown windows name!")
        End If

    End Sub

    ''' <summary>
    ''' Switches to the results tab and rebuilds the list from scratch. Each component gets one row
    ''' with the local value, the required value and a verdict, and the image key picks the matching
    ''' icon.
    ''' </summary>
    Private Sub btnDetect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetect.Click

        tbPanel.SelectedIndex = 1

        lstCollection.Items.Clear()

        ' Equal values count as compatible, for example 1000 MHz against 1000 MHz.
        If LocalCPU >= WinCPU Then
            Dim itCPU As New ListViewItem("Processor") With {.ImageKey = "compatible.png"}
            With itCPU
                .SubItems.Add(LocalCPU & " MHz")
                .SubItems.Add(WinCPU & " MHz")
                .SubItems.Add("Compatible!")
            End With
            lstCollection.Items.Add(itCPU)
        Else
            Dim itCPU As New ListViewItem("Processor") With {.ImageKey = "incompatible.png"}
            With itCPU
                .SubItems.Add(LocalCPU & " MHz")
                .SubItems.Add(WinCPU & " MHz")
                .SubItems.Add("Incompatible!")
            End With
            lstCollection.Items.Add(itCPU)
        End If

        If LocalRAM >= WinRAM Then
            Dim itRAM As New ListViewItem("RAM Memory") With {.ImageKey = "compatible.png"}
            With itRAM
                .SubItems.Add(LocalRAM & " MB")
                .SubItems.Add(WinRAM & " MB")
                .SubItems.Add("Compatible!")
            End With
            lstCollection.Items.Add(itRAM)
        Else
            Dim itRAM As New ListViewItem("RAM Memory") With {.ImageKey = "incompatible.png"}
            With itRAM
                .SubItems.Add(LocalRAM & " MB")
                .SubItems.Add(WinRAM & " MB")
                .SubItems.Add("Incompatible!")
            End With
            lstCollection.Items.Add(itRAM)
        End If

        If LocalVGA >= WinVGA Then
            Dim itVGA As New ListViewItem("Video RAM") With {.ImageKey = "compatible.png"}
            With itVGA
                .SubItems.Add(LocalVGA & " MB")
                .SubItems.Add(WinVGA & " MB")
                .SubItems.Add("Compatible!")
            End With
            lstCollection.Items.Add(itVGA)
        Else
            Dim itVGA As New ListViewItem("Video RAM") With {.ImageKey = "incompatible.png"}
            With itVGA
                .SubItems.Add(LocalVGA & " MB")
                .SubItems.Add(WinVGA & " MB")
                .SubItems.Add("Incompatible!")
            End With
            lstCollection.Items.Add(itVGA)
        End If

        If LocalHDD >= WinHDD Then
            Dim itHDD As New ListViewItem("Hard-Disk") With {.ImageKey = "compatible.png"}
            With itHDD
                .SubItems.Add(LocalHDD & " GB")
                .SubItems.Add(WinHDD & " GB")
                .SubItems.Add("Compatible!")
            End With
            lstCollection.Items.Add(itHDD)
        Else
            Dim itHDD As New ListViewItem("Hard-Disk") With {.ImageKey = "incompatible.png"}
            With itHDD
                .SubItems.Add(LocalHDD & " GB")
                .SubItems.Add(WinHDD & " GB")
                .SubItems.Add("Incompatible!")
            End With
            lstCollection.Items.Add(itHDD)
        End If

    End Sub

    ''' <summary>
    ''' Paints the strip to the right of the last tab header white, across the full control width
    ''' and 5 pixels above the headers. The brush is disposed on every paint so none pile up.
    ''' </summary>
    Private Sub tbPanel_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles tbPanel.DrawItem

        Dim rcLastTab As Rectangle

        rcLastTab = Me.tbPanel.GetTabRect(Me.tbPanel.TabPages.Count - 1)

        Dim rcBesideTabs As RectangleF

        rcBesideTabs = New RectangleF(rcLastTab.X + rcLastTab.Width, rcLastTab.Y - 5, tbPanel.Width - (rcLastTab.X + rcLastTab.Width), rcLastTab.Height + 5)

        Dim brWhite As Brush

        brWhite = New SolidBrush(Color.White)

        e.Graphics.FillRectangle(brWhite, rcBesideTabs)

        brWhite.Dispose()

    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        ' Hands the address to Process.Start, which opens it with the system's default handler.
        Process.Start("http://www.youtube.com/user/PelleTra/videos")
    End Sub

End Class
