Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' Drives MainForm as the program creates it, over the WMI stand-in. MsgBox is modal, so a timer
''' on the test's own thread closes each message box and keeps its text in Messages.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' Collects the text of each message box that Closer shuts, in order. Tests assert on it and
    ''' clear it between phases.
    ''' </summary>
    Private ReadOnly Messages As New List(Of String)
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test writes its own temporary file, and
    ''' Dispose deletes it.
    ''' </summary>
    Private ReadOnly DataFile As String = Path.GetTempFileName()
    ''' <summary>
    ''' The timer runs on the test's thread and ticks only while a message loop is pumping, such as
    ''' the one a modal MsgBox or the program's startup runs. That lets it close boxes without a
    ''' second thread.
    ''' </summary>
    Private WithEvents Closer As New Timer With {.Interval = 20, .Enabled = True}

    Private Sub Closer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Closer.Tick
        ' The open forms are copied first, because closing a box inside the loop changes
        ' Application.OpenForms.
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If box.GetType().Name = "MessageBoxForm" Then
                ' The box is found by its runtime type name and its text is read from a private
                ' field. If either is absent, no box is closed and the test keeps waiting on it.
                Messages.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                box.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Closer.Dispose()
        File.Delete(DataFile)
    End Sub

    ''' <summary>
    ''' Each bracketed section is one instance. The two Win32_PhysicalMemory sections of 1073741824
    ''' bytes give the expected "Size: 2048 MB", since 2 × 1073741824 / 1024 / 1024 = 2048.
    ''' AdapterRAM gives 268435456 / 1024 / 1024 = 256 MB. Only the part of the OS Name before the
    ''' first "|" is expected in the tree.
    ''' </summary>
    Private Const Computer As String =
        "[Win32_OperatingSystem]" & vbLf & "Name=Microsoft Windows 7 Professional|C:\Windows|\Device\Harddisk0\Partition2" & vbLf & "Locale=0409" & vbLf &
        "[Win32_Processor]" & vbLf & "Name=Test CPU" & vbLf & "MaxClockSpeed=1000" & vbLf & "NumberOfLogicalProcessors=2" & vbLf &
        "[Win32_PhysicalMemory]" & vbLf & "Capacity=1073741824" & vbLf & "MemoryType=21" & vbLf &
        "[Win32_PhysicalMemory]" & vbLf & "Capacity=1073741824" & vbLf & "MemoryType=21" & vbLf &
        "[Win32_VideoController]" & vbLf & "Name=Test VGA" & vbLf & "AdapterRAM=268435456" & vbLf

    ''' <summary>Points the stand-in at a file holding data.</summary>
    Private Sub UseData(ByVal data As String)
        File.WriteAllText(DataFile, data)
        ' The variable is process-wide, so every later Get reads the file written last.
        Environment.SetEnvironmentVariable("WMI_DATA", DataFile)
    End Sub

    Private Function ShowMainForm(ByVal data As String) As MainForm
        UseData(data)
        Dim form As New MainForm()
        ' Show runs the form's load work. Message boxes raised there are closed by Closer, so
        ' Messages is already filled when Show returns.
        form.Show()
        Return form
    End Function

    Private Shared Function Tree(ByVal form As Form) As TreeView
        ' Searching all descendants finds nested controls. Index 0 throws if no control has the
        ' name.
        Return form.Controls.Find("tvCollection", True)(0)
    End Function

    Private Shared Function Tool(ByVal form As Form, ByVal name As String) As ToolStripItem
        Return CType(form.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items(name)
    End Function

    <Fact>
    Public Sub StartShowsTheMainWindowWithEveryGroupExpanded()
        UseData(Computer)
        Dim title As String = Nothing, groups As String = Nothing
        ' Startup blocks in its message loop until the main form closes. This handler runs inside
        ' that loop, records the visible form's title and groups, and closes the form so Invoke
        ' can return.
        AddHandler Closer.Tick,
            Sub()
                Dim main As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) TypeOf f Is MainForm AndAlso f.Visible)
                If main Is Nothing Then Return
                title = main.Text
                ' A "+" marks an expanded group and a "-" a collapsed one.
                groups = String.Join(", ", Tree(main).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & If(n.IsExpanded, "+", "-")))
                main.Close()
            End Sub

        GetType(MainForm).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})

        Assert.Equal("Windows Hardware Compatibility Tester", title)
        Assert.Equal("Windows+, Processor+, RAM+, Hard-Disk+, Video Card+", groups)
    End Sub

    <Fact>
    Public Sub DetailsFillTheTree()
        Using form As MainForm = ShowMainForm(Computer)
            Dim nodes As TreeNodeCollection = Tree(form).Nodes
            Assert.Equal("Name: Microsoft Windows 7 Professional", nodes(0).Nodes(0).Text)
            Assert.Equal("UserName: " & Environment.UserName, nodes(0).Nodes(1).Text)
            Assert.Equal({"Name: Test CPU", "Speed: 1000 MHz", "Cores: 2"}, nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal({"Size: 2048 MB", "Type: DDR2"}, nodes(2).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Dim fixedDrives = DriveInfo.GetDrives().Where(Function(d) d.IsReady AndAlso d.DriveType = DriveType.Fixed).ToList()
            ' The disk total comes from this machine's ready fixed drives, not from WMI_DATA. For
            ' example, 500107862016 bytes is 465.76 GB to two places, shown as 466.
            Assert.Equal("Total Size: " & Math.Round(Math.Round(fixedDrives.Sum(Function(d) d.TotalSize) / 1024 / 1024 / 1024, 2)) & " GB", nodes(3).Nodes(0).Text)
            ' There is one node per fixed drive, plus the total line.
            Assert.Equal(fixedDrives.Count + 1, nodes(3).Nodes.Count)
            Assert.Equal({"Name: Test VGA", "RAM: 256 MB"}, nodes(4).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.True(Tool(form, "btnDetect").Enabled)
            Assert.DoesNotContain(Messages, Function(m) m.StartsWith("Error"))
        End Using
    End Sub

    <Fact>
    Public Sub AFailedReadDisablesCompareAndStopsTheChain()
        ' Cutting the data before the video section leaves no Win32_VideoController instance, so
        ' that query returns an empty list.
        Using form As MainForm = ShowMainForm(Computer.Substring(0, Computer.IndexOf("[Win32_VideoController]")))
            Assert.Contains("Error produced while collecting video card information!", Messages)
            Assert.False(Tool(form, "btnDetect").Enabled)
        End Using
        Messages.Clear()
        ' A processor without MaxClockSpeed, a null property in WMI, fails the processor read.
        Using form As MainForm = ShowMainForm(Computer.Replace("MaxClockSpeed=1000" & vbLf, ""))
            Assert.Contains("Error produced while collecting processor information!", Messages)
            ' The RAM group holds only a bare "Size" node, which shows that no read after the
            ' failed processor read ran.
            Assert.Equal("Size", Tree(form).Nodes(2).Nodes(0).Text)
            Assert.False(Tool(form, "btnDetect").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub CompareChecksTheChosenEdition()
        Using form As MainForm = ShowMainForm(Computer)
            Dim edition = CType(Tool(form, "cbWindowsEdition"), ToolStripComboBox)
            Dim list = CType(form.Controls.Find("lstCollection", True)(0), ListView)
            ' The lambda rereads the list on each call, joining the cells and the image key of
            ' each row.
            Dim rows = Function() list.Items.Cast(Of ListViewItem).Select(
                Function(row) String.Join(" | ", row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(cell) cell.Text)) & " | " & row.ImageKey).ToArray()
            edition.SelectedItem = "Windows XP Media Center Edition"
            Tool(form, "btnDetect").PerformClick()

            Assert.Equal(1, CType(form.Controls.Find("tbPanel", True)(0), TabControl).SelectedIndex)
            Dim found As String() = rows()
            Assert.Equal(4, found.Length)
            ' A processor speed of 1000 MHz is below the 1600 MHz this edition requires.
            Assert.Equal("Processor | 1000 MHz | 1600 MHz | Incompatible! | incompatible.png", found(0))
            Assert.Equal("RAM Memory | 2048 MB | 256 MB | Compatible! | compatible.png", found(1))
            Assert.Equal("Video RAM | 256 MB | 128 MB | Compatible! | compatible.png", found(2))
            ' The disk row depends on the machine's real drives, so either verdict is accepted.
            Assert.Matches("^Hard-Disk \| \d+ GB \| 60 GB \| (Compatible! \| compatible|Incompatible! \| incompatible)\.png$", found(3))

            Messages.Clear()
            edition.Text = "Windows 95"
            Tool(form, "btnDetect").PerformClick()
            Assert.Equal({"Unknown windows name!"}, Messages)
            ' An unknown edition leaves the earlier rows exactly as they were.
            Assert.Equal(found, rows())
        End Using
    End Sub
End Class
