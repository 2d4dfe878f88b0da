<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 through its menu items as a user would, each test in a working folder of its own.
''' Under Mono, Form1's Windows path is a file name in that folder. No test writes the activation
''' code, so every feature behind the check stays locked.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Under Mono this absolute Windows path is just a relative file name, so it resolves inside
    ''' the working folder.
    ''' </summary>
    Private Const ActivationFolder As String = "C:\ProgramData\Secure Webcam"
    Private Const ActivationLog As String = "C:\ProgramData\Secure Webcam\Activation.log"

    ''' <summary>
    ''' The starting directory is saved so Dispose can restore it.
    ''' </summary>
    Private ReadOnly startFolder As String = Environment.CurrentDirectory
    Private ReadOnly workFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly main As Form1

    Public Sub New()
        Directory.CreateDirectory(workFolder)
        ' The current directory is process-wide, which is why the assembly turns off parallel
        ' tests.
        Environment.CurrentDirectory = workFolder
        ' Form1 is built after the directory change because starting it creates the activation
        ' folder and log.
        main = New Form1()
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy, because closing forms changes OpenForms during the loop.
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            open.Close()
        Next
        main.Dispose()
        Environment.CurrentDirectory = startFolder
        ' The recursive delete also removes the activation folder that Mono created in the working
        ' folder.
        Directory.Delete(workFolder, True)
    End Sub

    Private Shared Function IsShown(formName As String) As Boolean
        ' Visible is checked as well, because a form can be open but hidden.
        Return Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Name = formName AndAlso f.Visible)
    End Function

    <Fact>
    Public Sub Start_CreatesTheActivationFolderAndAnEmptyLog()
        Assert.True(Directory.Exists(ActivationFolder))
        Assert.Equal(0L, New FileInfo(ActivationLog).Length)
    End Sub

    <Theory>
    <InlineData("", True)>
    <InlineData("1234567890", True)>
    <InlineData(Nothing, False)>
    Public Sub CheckWebcam_IsLockedWithoutTheCode(logText As String, showsForm3 As Boolean)
        ' "" is the log as the start leaves it; Nothing removes the file but keeps the folder.
        If logText Is Nothing Then File.Delete(ActivationLog) Else File.WriteAllText(ActivationLog, logText)
        main.CheckWebcamToolStripMenuItem2.PerformClick()
        Assert.Equal(showsForm3, IsShown("Form3"))
        ' The status label stays empty, which shows no check ran.
        Assert.Equal("", main.ToolStripStatusLabel2.Text)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub Immunizer_IsLockedWithoutTheCode(itemIndex As Integer)
        ' Item 0 is labelled "Disable", item 1 "Enable".
        main.DisableToolStripMenuItem.DropDownItems(itemIndex).PerformClick()
        ' Both the Disable and Enable items show Form3 and never Form6.
        Assert.True(IsShown("Form3"))
        Assert.False(IsShown("Form6"))
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Exit_ClosesForm1(windows10Mode As Boolean)
        main.CheckBox2.Checked = windows10Mode
        main.ExitToolStripMenuItem.PerformClick()
        ' Both modes must end with Form1 disposed, not just hidden.
        Assert.True(main.IsDisposed)
    End Sub

    <Theory>
    <InlineData(0, "Form5")>
    <InlineData(1, "Form2")>
    Public Sub Help_OpensItsWindow(itemIndex As Integer, formName As String)
        ' Item 0 opens Form5 and item 1 opens Form2.
        main.HelpToolStripMenuItem.DropDownItems(itemIndex).PerformClick()
        Assert.True(IsShown(formName))
    End Sub

    <Fact>
    Public Sub Form4_TakesTheFirstDeviceOfTheList()
        Using devices As New Form4()
            Dim camera As New Device With {.Name = "USB Camera", .ClassGuid = New Guid("CA3E7AB9-B4C3-4AE6-8251-579EF933890F")}
            Dim scanner As New Device With {.Name = "Scanner", .ClassGuid = New Guid("6BDD1FC6-810F-11D0-BEC7-08002BE2092F")}
            ' Setting DataSource raises DataSourceChanged, which fills the boxes from the first
            ' element: the camera, not the scanner.
            devices.DataGridView1.DataSource = New List(Of Device) From {camera, scanner}
            Assert.Equal(camera.ClassGuid.ToString(), devices.TextBox1.Text)
            Assert.Equal("USB Camera", devices.TextBox2.Text)
            ' An empty list takes the else branch and clears the boxes.
            devices.DataGridView1.DataSource = New List(Of Device)
            Assert.Equal("", devices.TextBox1.Text)
        End Using
    End Sub
End Class
