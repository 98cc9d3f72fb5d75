' Drives two external command-line tools from a window to combine three display outputs into one
' group of nine screens at a chosen resolution. Each button first runs check_ID, which ends the
' program unless both tools exist and the card report they produce matches an accepted value.
' bt1_Click then calls GET_FILE to read the adapter and port of each output, and goes no further
' unless exactly three are found. For 3,840 x 2,160 it may first write a custom timing for each
' output through Setdis.exe, and then Setcom.exe builds the group. Tool results pass through
' temporary text files in the working directory, and the language menu's check state picks the
' wording of every message.
Imports System.IO

Public Class Form1
    Public str_get() As String
    ''' <summary>
    ''' One slot per output. The slots keep their start value of 24 until GET_FILE parses a block
    ''' for them, and bt1_Click stops writing timings when it meets a port of 24.
    ''' </summary>
    Public int_adap() As Integer = {24, 24, 24}
    Public int_port() As Integer = {24, 24, 24}
    Public int_Width() As Integer = {3, 3, 3}
    Public int_Height() As Integer = {3, 3, 3}
    Public n_get As Integer

    ''' <summary>
    ''' Lines from the last LIST_FILE run, read as entries of 22 lines each.
    ''' </summary>
    Public str_list() As String
    Public n_list As Integer


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Selects the first resolution so that cbb1.Text is never empty when bt1 is pressed;
        ' Chinese wording is the default language.
        cbb1.SelectedIndex = 0

        EnglishToolStripMenuItem.Checked = False
        SimpleToolStripMenuItem.Checked = True

        lb1.Text = "VHDCI 7759D   九屏三行三列"
        lb2.Text = "确认 VHDCI Cable 与屏幕之间的连接与下图所示相同。"
        lb3.Text = "            选择 Eyefinity 分辨率"
        lb4.Text = "点击下方图片可放大显示"

        PictureBox1.Image = My.Resources.G9_con8



    End Sub

    Private Sub bt1_Click(sender As Object, e As EventArgs) Handles bt1.Click
        Dim adap_get As Integer
        Dim port_get As Integer
        Dim Cursev_file As String
        Dim des1 As Integer
        Dim int_k As Integer
        Dim set_p As Process

        Dim res_get As String
        res_get = ""

        set_p = New Process

        ' check_ID must run first, because it ends the program before any tool output is trusted.
        check_ID()
        GET_FILE()



        ' Three outputs are needed because each one drives one row of the three-by-three layout.
        If n_get <> 3 Then
            If EnglishToolStripMenuItem.Checked = True Then
                MessageBox.Show("Not working : All of the output ports must be connected to screens and in extended mode.", "Confirm Message")
            Else
                MessageBox.Show("无法运行： 所有的输出接口必须接上屏幕并且是延伸模式。", "确认讯息")
            End If
            Exit Sub
        End If


        res_get = cbb1.Text


        If res_get = "3,840 x 2,160" Then
            ' If the list already holds three entries (for example 66 lines, since 66 / 22 = 3),
            ' the custom timings are taken as already present and writing is skipped.
            LIST_FILE()
            If n_list = 3 Then
                GoTo skip_del
            End If

            Cursev_file = "cursev.txt"
            For int_k = 0 To 2
                port_get = int_port(int_k)
                adap_get = int_adap(int_k)
                ' A port still at 24 jumps straight to skip_del, so cursev.txt can be left on disk
                ' and any later outputs get no timing.
                If port_get = 24 Then
                    GoTo skip_del
                End If

                ' The file is rebuilt for each output, so Setdis.exe only ever sees one adapter
                ' and port at a time.
                If File.Exists(Cursev_file) Then
                    File.Delete("cursev.txt")
                End If

                des1 = FreeFile()

                FileOpen(des1, Cursev_file, OpenMode.Output)

                PrintLine(des1, "AdapterIndex      " & CStr(adap_get))
                PrintLine(des1, "DisplayIndex      " & CStr(port_get))
                PrintLine(des1, "TimingStandard    8")
                PrintLine(des1, "PossibleStandard  0")
                PrintLine(des1, "RefreshRate       60")

                ' Each output gets 3840 x 720, so three rows stacked give 3 x 720 = 2160, which
                ' matches the chosen 3,840 x 2,160.
                PrintLine(des1, "Width             3840")
                PrintLine(des1, "Height            720")

                PrintLine(des1, "TimingFlags       4100")
                PrintLine(des1, "HTotal            4224")
                PrintLine(des1, "HDisplay          3840")
                PrintLine(des1, "HSyncStart        3904")
                PrintLine(des1, "HSyncWidth        128")
                PrintLine(des1, "VTotal            748")
                PrintLine(des1, "VDisplay          720")
                PrintLine(des1, "VSyncStart        727")
                PrintLine(des1, "VSyncWidth        5")
                PrintLine(des1, "PixelClock        18957")
                PrintLine(des1, "HOverscanRight    0")
                PrintLine(des1, "HOverscanLeft     0")
                PrintLine(des1, "VOverscanBottom   0")
                PrintLine(des1, "VOverscanTop      0")
                FileClose(des1)

                ' WaitForExit keeps the next loop pass from deleting and rewriting cursev.txt
                ' while Setdis.exe may still be reading it.
                set_p = Process.Start("Setdis.exe", "over cursev.txt")
                set_p.WaitForExit()

            Next

        End If
        ' Runs for every choice that reaches here without a jump. File.Delete raises no error when
        ' the file is absent.
        File.Delete("cursev.txt")

skip_del:
        Select Case res_get

            ' The three Setcom.exe calls set one size per output, 3840 x 1024 here, so three rows
            ' give 3 x 1024 = 3072. The last call then forms the group from them.
            Case "3,840 x 3,072"
                set_p = Process.Start("Setcom.exe", "s0 x3840 y1024")
                set_p.WaitForExit()
                set_p = Process.Start("Setcom.exe", "s1 x3840 y1024")
                set_p.WaitForExit()
                set_p = Process.Start("Setcom.exe", "s2 x3840 y1024")
                set_p.WaitForExit()
                set_p = Process.Start("Setcom.exe", " e0,3,1 m8,0,4")
                set_p.WaitForExit()

            ' The same pattern with 768-pixel rows: 3 x 768 = 2304.
            Case "3,072 x 2,304"
                set_p = Process.Start("Setcom.exe", "s0 x3072 y768")
                set_p.WaitForExit()
                set_p = Process.Start("Setcom.exe", "s1 x3072 y768")
                set_p.WaitForExit()
                set_p = Process.Start("Setcom.exe", "s2 x3072 y768")
                set_p.WaitForExit()
                set_p = Process.Start("Setcom.exe", " e0,3,1 m8,0,4")
                set_p.WaitForExit()

            Case "3,840 x 2,160"
                ' The desktop size for this choice comes from the timings written above, so only
                ' the grouping call runs, and the user is told to choose the custom resolution by
                ' hand.
                set_p = Process.Start("Setcom.exe", " e0,3,1 m8,0,4")
                set_p.WaitForExit()
                If EnglishToolStripMenuItem.Checked = True Then
                    MessageBox.Show("Enter AMD CCC <Radeon Additional Settings> - <Customize Eyefinity Desktop Resolution> choose Custom Resolution 3840x2160.", "Confirmation Message")
                Else
                    MessageBox.Show("进入AMD CCC 的<Radeon其他设定> - <自定义Eyefinity桌面分辨率> 自定义分辨率选3840x2160。", "Confirmation Message")
                End If
        End Select

    End Sub


    Private Sub bt2_Click(sender As Object, e As EventArgs) Handles bt2.Click

        Dim proc As New Process

        ' The tool checks run here too, so this button also ends the program on a missing tool or
        ' an unknown card.
        check_ID()

        ' End eyefinity
        proc = Process.Start("Setcom.exe", "d0")
        proc.WaitForExit()

    End Sub



    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Dim f As New form_pic
        ' The picture form gets a reference back to this form before it opens as a modal dialog.
        f.f1 = Me
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each failed check shows its message and then runs End, which stops the whole application at
    ''' once, so callers never see a failed check return.
    ''' </summary>
    Public Sub check_ID()

        Dim proc As New Process

        Dim str_info() As String
        Dim con_info As Integer
        Dim int_c As Integer

        ' check necessary files
        If My.Computer.FileSystem.FileExists("Setdis.exe") = False Then
            If EnglishToolStripMenuItem.Checked = True Then
                MessageBox.Show("System ERROR 1 : File 1 is not existed.", "Confirm Message")
            Else
                MessageBox.Show("系统错误 1 : 档案 1 不存在。", "确认讯息")
            End If
            End
        End If

        If My.Computer.FileSystem.FileExists("Setcom.exe") = False Then
            If EnglishToolStripMenuItem.Checked = True Then
                MessageBox.Show("System ERROR 2 : File 1 is not existed.", "Confirm Message")
            Else
                MessageBox.Show("系统错误 2 : 档案 1 不存在。", "确认讯息")
            End If
            End
        End If

        ' A stale report from an earlier run is removed first, so the existence test after the
        ' tool runs shows only whether this run wrote it.
        If My.Computer.FileSystem.FileExists("binfo.txt") = True Then
            File.Delete("binfo.txt")
        End If

        proc = Process.Start("Setdis.exe", "bios binfo.txt")
        proc.WaitForExit()

        If My.Computer.FileSystem.FileExists("binfo.txt") = False Then
            If EnglishToolStripMenuItem.Checked = True Then
                MessageBox.Show("System ERROR 3 : Reference file is not able to be created.", "Confirm Message")
            Else
                MessageBox.Show("系统错误 3 : 参考档案无法建置。", "确认讯息")
            End If
            End
        End If

        ' <Card info 1> 
        str_info = File.ReadAllLines("binfo.txt")
        ' The report is deleted at once; from here on only the lines held in str_info are used.
        File.Delete("binfo.txt")


        con_info = str_info.Length
        ' Integer assignment rounds the quotient, with halves going to even. Two lines give 3 / 6
        ' = 0.5, which rounds to 0, so any report of two lines or fewer ends the program.
        int_c = (con_info + 1) / 6

        If int_c = 0 Then
            If EnglishToolStripMenuItem.Checked = True Then
                MessageBox.Show("Please use VHDCI 7759D 9x displays graphic card.", "Confirm Message")
            Else
                MessageBox.Show("请使用 VHDCI 7759D 9 屏幕显卡。", "确认讯息")
            End If
            End
        End If


        ' The fifth report line must match one of five accepted values exactly, spacing included,
        ' or the program ends.
        If (str_info(4) <> "Date              2015/03/25 04:51") And (str_info(4) <> "Date              2016/05/25 01:53") And (str_info(4) <> "Date              2017/09/08 01:48") And (str_info(4) <> "Date              2017/09/08 03:27") And (str_info(4) <> "Date              2019/06/09 23:11") Then

            If EnglishToolStripMenuItem.Checked = True Then
                MessageBox.Show("Please use VHDCI 7759D 9x displays graphic card.", "Confirm Message")
            Else
                MessageBox.Show("请使用 VHDCI 7759D 9 屏幕显卡。", "确认讯息")
            End If
            End
        End If
    End Sub

    Public Sub GET_FILE()

        Dim con_file As Integer
        Dim int_i As Integer
        Dim int_j As Integer
        Dim length As Integer
        Dim proc As New Process

        ' Removes a file left by an earlier run, following the same order as check_ID.
        If My.Computer.FileSystem.FileExists("GET_f.txt") = True Then
            File.Delete("GET_f.txt")
        End If

        proc = Process.Start("Setdis.exe", "get GET_f.txt")
        proc.WaitForExit()

        If My.Computer.FileSystem.FileExists("GET_f.txt") = False Then
            If EnglishToolStripMenuItem.Checked = True Then
                MessageBox.Show("System ERROR 4 : Reference file is not able to be created.", "Confirm Message")
            Else
                MessageBox.Show("系统错误 4 : 参考档案无法建置。", "确认讯息")
            End If
            End
        End If

        str_get = File.ReadAllLines("GET_f.txt")
        File.Delete("GET_f.txt")


        con_file = str_get.Length

        ' Each output block in the tool's output is 13 lines, and the last block has no trailing
        ' line, hence the +1. For example, 38 lines gives 39/13 = 3. Integer assignment rounds the
        ' quotient. The arrays hold three slots, so at most three blocks are read, and bt1_Click
        ' refuses any other count.
        n_get = (con_file + 1) / 13

        For int_i = 0 To Math.Min(n_get, 3) - 1
            int_j = int_i * 13

            ' Each value is read from character 16 onward and converted with CInt, so every line
            ' read needs at least 16 characters. The four lines hold the adapter, port, width and
            ' height, in that order.
            length = str_get(int_j).Length
            int_adap(int_i) = CInt(str_get(int_j).Substring(16, length - 16))

            length = str_get(int_j + 1).Length
            int_port(int_i) = CInt(str_get(int_j + 1).Substring(16, length - 16))

            length = str_get(int_j + 2).Length
            int_Width(int_i) = CInt(str_get(int_j + 2).Substring(16, length - 16))

            length = str_get(int_j + 3).Length
            int_Height(int_i) = CInt(str_get(int_j + 3).Substring(16, length - 16))
        Next

    End Sub

    Public Sub LIST_FILE()

        Dim con_file As Integer
        Dim proc As New Process

        If My.Computer.FileSystem.FileExists("LIST_f.txt") = True Then
            File.Delete("LIST_f.txt")
        End If

        ' Asks Setdis.exe to list its entries, and reads them the same way as GET_FILE.
        proc = Process.Start("Setdis.exe", "list LIST_f.txt")
        proc.WaitForExit()

        If My.Computer.FileSystem.FileExists("LIST_f.txt") = False Then
            If EnglishToolStripMenuItem.Checked = True Then
                MessageBox.Show("System ERROR 5 : Reference file is not able to be created.", "Confirm Message")
            Else
                MessageBox.Show("系统错误 5 : 参考档案无法建置。", "确认讯息")
            End If
            End
        End If

        str_list = File.ReadAllLines("LIST_f.txt")
        File.Delete("LIST_f.txt")


        con_file = str_list.Length

        ' Integer assignment rounds here too: 66 lines give 3, and 70 lines give 70 / 22 = 3.18,
        ' which also gives 3.
        n_list = con_file / 22

    End Sub

    Sub DEL_REV()
        Dim int_i As Integer
        Dim int_x As Integer
        Dim old_c As Integer
        Dim set_proc As New Process
        Dim str_rew(20) As String

        old_c = 0
        LIST_FILE()

        For int_i = 0 To n_list - 1
            For int_x = int_i * 22 To int_i * 22 + 20
                str_rew(old_c) = str_list(int_x)
                old_c = old_c + 1
            Next
            str_rew(2) = "TimingStandard    16"
            File.WriteAllLines("OR_file1.txt", str_rew)
            set_proc = Process.Start("Setdis.exe", "over OR_file1.txt")
            set_proc.WaitForExit()
            File.Delete("OR_file1.txt")
            old_c = 0
        Next

    End Sub


    Private Sub EnglishToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnglishToolStripMenuItem.Click

        ' Every message branch tests this check state, so the two language handlers must keep
        ' exactly one item checked.
        EnglishToolStripMenuItem.Checked = True
        SimpleToolStripMenuItem.Checked = False
        lb1.Text = "VHDCI 7759D 9x Displays"
        lb2.Text = "Ensure the connection is consistant with the image below."
        lb3.Text = "Choose an Eyefinity resolution"
        lb4.Text = "Click on the image below to enlarge"

        ' The English wording comes with its own picture resource; the Chinese handler switches
        ' the picture back.
        PictureBox1.Image = My.Resources.G9_con9
    End Sub

    Private Sub SimpleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SimpleToolStripMenuItem.Click
        EnglishToolStripMenuItem.Checked = False
        SimpleToolStripMenuItem.Checked = True
        lb1.Text = "VHDCI 7759D   九屏三行三列"
        lb2.Text = "确认 VHDCI Cable 与屏幕之间的连接与下图所示相同。"
        lb3.Text = "            选择 Eyefinity 分辨率"
        lb4.Text = "点击下方图片可放大显示"

        PictureBox1.Image = My.Resources.G9_con8
    End Sub
End Class
