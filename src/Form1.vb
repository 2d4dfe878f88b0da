' Guards a webcam from one window: it lists Video for Windows capture drivers, opens a live
' preview of the chosen one inside pView, and switches a device on or off through DeviceHelper.
' Every action handler first reads the first line of Activation.log and goes on only when it
' equals a fixed string; otherwise it shows Form3. CheckBox1 records that a preview check has
' already run. CheckBox2 chooses between the built-in capture path and handing off to the Windows
' Camera app. The status label shows red "Unsecure" when the camera connects or is enabled, and
' green "Secure" when connecting fails or the camera is disabled, while hHwnd and iDevice tie the
' preview open, close and exit paths together.
Imports System.IO

Public Class Form1


    ''' <summary>
    ''' Fills lst1 with one entry per installed capture driver by asking for driver descriptions at
    ''' indexes 0, 1, 2 and so on until a request fails. With two drivers, indexes 0 and 1 succeed,
    ''' index 2 returns False, and the loop ends with two items.
    ''' </summary>
    Private Sub LoadDeviceList()
        On Error Resume Next
        Dim bRc As Boolean
        ' The API writes into these preallocated 100-character buffers, which matches the size
        ' passed in the call, so Trim is needed to drop the unused space padding before the name
        ' is listed.
        Dim sDeviceName As String = Space$(100)
        Dim sDeviceVersion As String = Space$(100)
        Dim iDriverIndex As Integer

        iDriverIndex = 0
        Do
            bRc = capGetDriverDescriptionA(iDriverIndex, sDeviceName, 100, sDeviceVersion, 100)
            If bRc Then
                lst1.Items.Add(sDeviceName.Trim())
            End If
            iDriverIndex = iDriverIndex + 1
            ' Lets the form keep processing messages while drivers are queried one at a time.
            Application.DoEvents()
        Loop Until bRc <> True

    End Sub

    ''' <summary>
    ''' Creates a 640x480 child capture window inside pView and tries to connect it to driver
    ''' iDevice. The outcome sets the security label, and a failed connection tears the window down
    ''' again.
    ''' </summary>
    Private Sub OpenPreviewWindow()
        On Error Resume Next

        ' Open Preview window in picturebox
        hHwnd = capCreateCaptureWindowA(iDevice, WS_VISIBLE Or WS_CHILD, 0, 0, 640, 480, pView.Handle.ToInt32, 0)

        'connect to iDevice device
        If SendMessage(hHwnd, WM_CAP_CONNECT, iDevice, 0) Then
            ' WaitToComplete blocks the UI thread until the alarm finishes, so the preview
            ' settings below are applied only after the sound ends.
            My.Computer.Audio.Play(My.Resources.alarm, AudioPlayMode.WaitToComplete)
            ToolStripStatusLabel2.Text = "Unsecure"
            ToolStripStatusLabel2.ForeColor = Color.Red
            'set the preview scale
            SendMessage(hHwnd, WM_CAP_SET_SCALE, True, 0)
            'set the preview rate (66 ms)
            SendMessage(hHwnd, WM_CAP_SET_PREVIEWRATE, 66, 0)
            'start previewing the image
            SendMessage(hHwnd, WM_CAP_SET_PREVIEW, True, 0)
            'resize window to fit in picturebox
            SetWindowPos(hHwnd, HWND_BOTTOM, 0, 0, pView.Width, pView.Height, SWP_NOMOVE Or SWP_NOZORDER)
        Else
            ' Reaching here means the driver could not be connected, which the form reports as the
            ' camera being secure.
            ToolStripStatusLabel2.Text = "Secure"
            ToolStripStatusLabel2.ForeColor = Color.DarkGreen
            'error connecting to device close window
            DestroyWindow(hHwnd)
            ' Resets pView to an empty stretched picture so nothing from the destroyed capture
            ' window stays visible.
            pView.Image = Nothing
            pView.SizeMode = PictureBoxSizeMode.StretchImage
            pView.BackgroundImage = Nothing
            pView.BackgroundImageLayout = ImageLayout.None
            pView.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Disconnects driver iDevice from hHwnd and destroys that window. With On Error Resume Next, a
    ''' stale or zero handle leaves the method running to the end, so it can be called whether or
    ''' not a preview is open.
    ''' </summary>
    Private Sub ClosePreviewWindow()
        On Error Resume Next
        'disconnect from the preview device
        SendMessage(hHwnd, WM_CAP_DISCONNECT, iDevice, 0)
        'close preview window
        DestroyWindow(hHwnd)
        pView.Image = Nothing
        pView.SizeMode = PictureBoxSizeMode.StretchImage
        pView.BackgroundImage = Nothing
        pView.BackgroundImageLayout = ImageLayout.None
        pView.Refresh()
    End Sub
    ''' <summary>
    ''' Empties lst1 and then reloads it through LoadDeviceList, so repeated calls never add the
    ''' same driver twice, and it blanks pView before that.
    ''' </summary>
    Private Sub ClearAllObject()
        'controls have to be formed
        On Error Resume Next
        Me.lst1.Items.Clear()
        Me.lst1.Refresh()
        pView.BackgroundImageLayout = ImageLayout.Stretch
        pView.Image = Nothing
        pView.SizeMode = PictureBoxSizeMode.StretchImage
        pView.Refresh()
        LoadDeviceList()
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        pView.BackColor = Color.Black



        ' The same hard-coded path is read by every handler that checks activation, so it must
        ' stay in step with them.
        Dim FileNamePath As String = "C:\ProgramData\Secure Webcam\Activation.log"
        Dim filename2 As String = "C:\ProgramData\Secure Webcam"


        ' The folder and an empty log are created only when the folder is missing. If the folder
        ' exists without the file, the StreamReader in later handlers throws and their outer Catch
        ' ends the click with no visible effect.
        If Not Directory.Exists(filename2) Then
            Directory.CreateDirectory(filename2)
            If File.Exists(FileNamePath) = True Then
            Else
                Dim objwriter As New System.IO.StreamWriter("C:\ProgramData\Secure Webcam\Activation.log")
                ' An empty file has no first line, so the activation comparison in the handlers
                ' fails and they show Form3 until the file is filled in.
                objwriter.Write("")
                objwriter.Close()

            End If
        Else
        End If

    End Sub


    Private Sub Button1_Click_3(sender As Object, e As EventArgs)

    End Sub

    Private Sub pView_Click_1(sender As Object, e As EventArgs) Handles pView.Click

    End Sub

    Private Sub lst1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lst1.SelectedIndexChanged
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click

        ' When CheckBox2 is checked, no capture window is used, so the form simply closes.
        If CheckBox2.CheckState = CheckState.Unchecked Then

            'Check if iDevice is connected
            If SendMessage(hHwnd, WM_CAP_CONNECT, iDevice, 0) Then
                Try
                    'code here to exit
                    ClearAllObject()
                    ClosePreviewWindow()
                    Me.Close()

                Catch ex As Exception
                End Try
            Else
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub CheckWebcamToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CheckWebcamToolStripMenuItem1.Click



    End Sub

    Private Sub CheckWebcamToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckWebcamToolStripMenuItem.Click


    End Sub

    Private Sub ToolStripContainer1_ContentPanel_Load(sender As Object, e As EventArgs) Handles ToolStripContainer1.ContentPanel.Load
    End Sub

    Private Sub InformationToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub



    ''' <summary>
    ''' Runs the on-form camera check when activation matches, or hands off to the Windows Camera
    ''' app when CheckBox2 is checked.
    ''' </summary>
    Private Sub CheckWebcamToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles CheckWebcamToolStripMenuItem2.Click
        Try

            Dim FileNamePath As String = "C:\ProgramData\Secure Webcam\Activation.log"
            Dim ss As StreamReader
            Dim sLine As String
            ss = New StreamReader(FileNamePath)
            sLine = ss.ReadLine()

            ' Only the first line of the log is compared, and it must match this exact string.
            If sLine = "1098255637432357892" Then

                If CheckBox2.CheckState = CheckState.Unchecked Then


                    Try

                        ' CheckBox1 works as a once-only guard: after one check, further clicks do
                        ' nothing until the Enable or Disable handler unchecks it.
                        If CheckBox1.CheckState = CheckState.Unchecked Then
                            CheckBox1.CheckState = CheckState.Checked
                            Label1.Text = ""
                            ToolStripStatusLabel2.Text = ""
                            'get Connected Devices
                            'Close capture window
                            ClearAllObject()
                            ' ClearAllObject has just emptied and refilled lst1, which clears its
                            ' selection, so the first listed device is picked and iDevice becomes
                            ' 0. An empty list makes Items.Item(0) throw into the Catch below, and
                            ' no preview opens.
                            If lst1.SelectedItem <> "" Then
                                ClosePreviewWindow()
                            Else
                                lst1.SelectedItem = lst1.Items.Item(0)
                                iDevice = lst1.SelectedIndex
                            End If
                            OpenPreviewWindow()

                        Else
                        End If
                    Catch ex As Exception
                    End Try
                    ss.Close()
                Else
                    ' With CheckBox2 checked, the built-in preview is skipped and pView shows the
                    ' Start image instead.
                    Label1.Text = ""
                    ToolStripStatusLabel2.Text = ""
                    pView.BackgroundImageLayout = ImageLayout.Center
                    pView.Image = My.Resources.Start
                    Label1.Text = "Check Webcam using Windows 10"
                    pView.SizeMode = PictureBoxSizeMode.CenterImage
                    ' Ctrl+Esc opens the Windows Start menu. The one-second pause blocks the UI
                    ' thread so the menu is ready before "Camera" is typed into its search.
                    SendKeys.Send("^{ESC}")
                    Threading.Thread.Sleep(1000)
                    SendKeys.Send("Camera")
                    ss.Close()
                End If

            Else
                Form3.Show()
                ss.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DisableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DisableToolStripMenuItem.Click


    End Sub

    Private Sub MenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked
    End Sub
    Private Sub EnableWebcamToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' After the activation check, closes any preview, refreshes Form4's grid from
    ''' Device.GetWorkingDevices, and enables the device whose class GUID and name are read from
    ''' Form4's two text boxes.
    ''' </summary>
    Private Sub EnableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnableToolStripMenuItem.Click
        Try


            Dim FileNamePath As String = "C:\ProgramData\Secure Webcam\Activation.log"
            Dim ss As StreamReader
            Dim sLine As String
            ss = New StreamReader(FileNamePath)
            sLine = ss.ReadLine()


            If sLine = "1098255637432357892" Then

                If CheckBox2.CheckState = CheckState.Unchecked Then


                    Try
                        'Close capture window
                        CheckBox1.CheckState = CheckState.Unchecked
                        ClearAllObject()
                        ClosePreviewWindow()
                        pView.BackColor = Color.Black

                        Form4.DataGridView1.DataSource = (Device.GetWorkingDevices())
                        ' An empty or malformed TextBox1 makes New Guid throw, which the Catch
                        ' answers with Form6 without touching the driver.
                        Dim classGuid As Guid = New Guid(Form4.TextBox1.Text)
                        Dim deviceName As String = Form4.TextBox2.Text

                        DeviceHelper.SetDeviceEnabled(classGuid, deviceName, True)


                    Catch ex As Exception
                        Form6.Show()
                    End Try
                Else
                    Try

                        ' Background playback returns at once, so the enable call runs while the
                        ' alarm sounds.
                        My.Computer.Audio.Play(My.Resources.alarm, AudioPlayMode.Background)


                        Form4.DataGridView1.DataSource = (Device.GetWorkingDevices())
                        Dim classGuid As Guid = New Guid(Form4.TextBox1.Text)
                        Dim deviceName As String = Form4.TextBox2.Text

                        DeviceHelper.SetDeviceEnabled(classGuid, deviceName, True)
                        ' The label changes only after SetDeviceEnabled returns without throwing.
                        ' A failure jumps to Form6 and leaves the label unchanged.
                        ToolStripStatusLabel2.Text = "Unsecure"
                        ToolStripStatusLabel2.ForeColor = Color.Red


                    Catch ex As Exception
                        Form6.Show()
                    End Try

                End If

            Else
                Form3.Show()
                ss.Close()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the Enable handler step for step but passes False to SetDeviceEnabled.
    ''' </summary>
    Private Sub DisableToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DisableToolStripMenuItem1.Click
        Try


            Dim FileNamePath As String = "C:\ProgramData\Secure Webcam\Activation.log"
            Dim ss As StreamReader
            Dim sLine As String
            ss = New StreamReader(FileNamePath)
            sLine = ss.ReadLine()

            If sLine = "1098255637432357892" Then

                If CheckBox2.CheckState = CheckState.Unchecked Then


                    Try
                        'Close capture window
                        CheckBox1.CheckState = CheckState.Unchecked
                        ClearAllObject()
                        ClosePreviewWindow()
                        pView.BackColor = Color.Black

                        Form4.DataGridView1.DataSource = (Device.GetWorkingDevices())
                        Dim classGuid As Guid = New Guid(Form4.TextBox1.Text)
                        Dim deviceName As String = Form4.TextBox2.Text

                        ' This handler is wired to the item labelled "Enable" and passes False.
                        ' Any failure shows Form6, as in the other handler.
                        DeviceHelper.SetDeviceEnabled(classGuid, deviceName, False)

                    Catch ex As Exception
                        Form6.Show()
                    End Try
                Else
                    Try


                        Form4.DataGridView1.DataSource = (Device.GetWorkingDevices())
                        Dim classGuid As Guid = New Guid(Form4.TextBox1.Text)
                        Dim deviceName As String = Form4.TextBox2.Text

                        DeviceHelper.SetDeviceEnabled(classGuid, deviceName, False)
                        ' As in the Enable handler, "Secure" is shown only when the disable call
                        ' did not throw.
                        ToolStripStatusLabel2.Text = "Secure"
                        ToolStripStatusLabel2.ForeColor = Color.DarkGreen

                    Catch ex As Exception
                        Form6.Show()

                    End Try

                End If

            Else
                Form3.Show()
                ss.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Panel1_Paint_1(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Opens Form5 without any activation check.
    ''' </summary>
    Private Sub ViewHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewHelpToolStripMenuItem.Click
        Form5.Show()
    End Sub

    Private Sub InformationToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InformationToolStripMenuItem1.Click
        ' Opens Form2 without any activation check.
        Form2.Show()
    End Sub

    Private Sub ToolStripContainer1_TopToolStripPanel_Click(sender As Object, e As EventArgs) Handles ToolStripContainer1.TopToolStripPanel.Click

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub RegisterToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FollowToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub EmailBoxToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub CheckBox2_CheckedChanged_1(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged



    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub StatusStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles StatusStrip1.ItemClicked

    End Sub
End Class
