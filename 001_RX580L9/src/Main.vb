' Drives a setup form that reads the current display layout from a helper tool in the binrc
' folder, lets the user build a combined layout of up to three screens by drag and drop, and adds
' or removes custom timing modes. The tools talk to the form only through text files in binrc,
' which are deleted before each run and again once read. AMDGet_file parses the "get" output into
' the AMD_* arrays, ScreenConf records Windows' own screen bounds, GetArrange reorders the AMD_*
' slots to match Windows' screen order, and Eyefinity_Setting and Eyefinity_type fill the layout
' choices and place the target blocks. Tmr_refresh repeats that scan whenever the Windows screen
' bounds change. The button handlers turn the parsed indices into a timing file for gdisx.exe or
' an argument string for gcomx.exe.
Option Explicit On
Imports System.IO
Public Class Main
    ''' <summary>
    ''' Message and caption texts, filled by Chinese_SIM or Chinese_CH. Main_Load sets them before
    ''' its first scan because the scan's error boxes show them.
    ''' </summary>
    Public w1 As String
    Public w2 As String
    Public w3 As String
    Public w4 As String
    Public w5 As String
    Public w6 As String
    Public w7 As String
    Public w8 As String
    Public w9 As String
    Public w10 As String
    Public w11 As String
    Public w12 As String
    Public w12a As String
    Public w13 As String

    ''' <summary>
    ''' Further message texts from the same language routines, used as the timeout and missing-file
    ''' messages of the tool runs.
    ''' </summary>
    Public ww1 As String
    Public ww2 As String
    Public ww3 As String
    Public ww4 As String
    Public ww5 As String
    Public ww6 As String
    Public ww7 As String
    Public ww8 As String
    Public gpu_1 As String
    Public gpu_2 As String
    Public gpu_3 As String
    Public gpu_4 As String
    ''' <summary>
    ''' Size in pixels of one target block. Eyefinity_type tiles the blocks with it, using a 1-pixel
    ''' gap.
    ''' </summary>
    Private BSizeW1 As Integer = 160
    Private BSizeW2 As Integer = 90
    Private BSizeH1 As Integer = 90
    Private BSizeH2 As Integer = 45
    Public DPI As Single = 1F
    'Screen
    Public ScreenLen As Integer
    ''' <summary>
    ''' Bounds of Screen.AllScreens in the order Windows returns them, filled by ScreenConf and read
    ''' by GetArrange, btn_recog and Tmr_refresh. There are six slots, and 3 is only a filler until
    ''' ScreenConf writes a slot.
    ''' </summary>
    Public Screen_Width() As Integer = {3, 3, 3, 3, 3, 3}
    Public Screen_Height() As Integer = {3, 3, 3, 3, 3, 3}
    Public Screen_Xpos() As Integer = {3, 3, 3, 3, 3, 3}
    Public Screen_Ypos() As Integer = {3, 3, 3, 3, 3, 3}
    'case A
    Public AMDList_STR() As String
    Public AMDList_Len As Integer
    ''' <summary>
    ''' Three slots named "Screen 1" to "Screen 3". This limit is one reason Main_Load and
    ''' Tmr_refresh end the program when more than three displays are parsed.
    ''' </summary>
    Public AMDScreen_Name() As String = {"", "", ""}
    'case Eyefinity_file
    Public AMDGet_STR() As String
    Public AMDScreen_Len As Integer
    ''' <summary>
    ''' Adapter and display index per kept record. 55 marks a slot that no record filled, and
    ''' btn_create skips any slot whose display index is still 55.
    ''' </summary>
    Public AMD_Adapindx() As Integer = {55, 55, 55, 55, 55, 55}
    Public AMD_Disindex() As Integer = {55, 55, 55, 55, 55, 55}
    ''' <summary>
    ''' Geometry and orientation per kept record. After GetArrange, slot i describes the same
    ''' monitor as Screen_* slot i.
    ''' </summary>
    Public AMD_Width() As Integer = {3, 3, 3, 3, 3, 3}
    Public AMD_Height() As Integer = {3, 3, 3, 3, 3, 3}
    Public AMD_Xpos() As Integer = {3, 3, 3, 3, 3, 3}
    Public AMD_Ypos() As Integer = {3, 3, 3, 3, 3, 3}
    Public AMD_Orient() As Integer = {3, 3, 3, 3, 3, 3}

    'Case EFinity
    Public Str_MainPath As String

    ''' <summary>
    ''' Order matters here. Texts are set first, then the tool scan, then Windows' bounds, and
    ''' GetArrange needs both of these before it can align them. Names are made before the list and
    ''' combo are filled. Any End in this chain stops the process before the form is shown.
    ''' </summary>
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' CodeBase is a URI. Its LocalPath is the absolute path of the .exe, on Windows
        ' ("C:\dir\RX580L9.exe") and under Mono ("/dir/RX580L9.exe") alike.
        Str_MainPath = Path.GetDirectoryName(New Uri(Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase).LocalPath)
        LabBlock1.BorderStyle = BorderStyle.None
        LabBlock1.Text = ""
        LabBlock2.BorderStyle = BorderStyle.None
        LabBlock2.Text = ""
        LabBlock3.BorderStyle = BorderStyle.None
        LabBlock3.Text = ""
        LabBlock4.BorderStyle = BorderStyle.None
        LabBlock4.Text = ""
        LabBlock5.BorderStyle = BorderStyle.None
        LabBlock5.Text = ""
        LabBlock6.BorderStyle = BorderStyle.None
        LabBlock6.Text = ""
        ' btn_ccc_Click starts this exact path, so the button is hidden when the file is absent.
        If My.Computer.FileSystem.FileExists("C:\Program Files (x86)\AMD\CNext\CCCSlim\ccc.exe") = False Then
            btn_ccc.Visible = False
        End If
        ' Chinese_SIM sets the message texts and the control labels. Chinese_PCIDV then replaces
        ' the model labels and lb_con2 with its own texts.
        Chinese_SIM()
        Chinese_PCIDV()
        pb1.Image = My.Resources._7759D
        AMDGet_file()
        ' End stops the process at once. More than three kept records would overflow
        ' AMDScreen_Name and the three-entry rank arrays in GetArrange.
        If AMDScreen_Len > 3 Then
            End
        End If
        ' ScreenConf must run before GetArrange, which ranks Screen_Xpos against AMD_Xpos.
        ScreenConf()  'Scan screen conf
        GetArrange()
        AMD_ScreenConf()
        Eyefinity_Setting()

        Eyefinity_type()
        ' The timer starts only now, so its first comparison has a complete baseline in Screen_*.
        Tmr_refresh.Enabled = True

    End Sub

    ''' <summary>
    ''' Writes one 21-line timing record for each populated AMD slot among the first three, in the
    ''' mode the radio buttons pick, and runs gdisx.exe "over" on it, one display at a time.
    ''' </summary>
    Private Sub btn_create_Click(sender As Object, e As EventArgs) Handles btn_create.Click
        Dim Adapter_a As Integer
        Dim Disp_d As Integer
        Dim adap_id() As Integer = {55, 55, 55}
        Dim disp_id() As Integer = {55, 55, 55}
        Dim reso2 As String = ""
        Dim myProc As New Process
        Dim myStartInfo As New ProcessStartInfo

        ' If no radio button is checked, reso2 stays empty and no Case below matches.
        If rb_3.Checked = True Then
            reso2 = "3840x800@60"
        ElseIf rb_4.Checked = True Then
            reso2 = "3840x720@60"
        ElseIf rb_5.Checked = True Then
            reso2 = "3072x768@60"
        End If

        Dim file_path As String
        file_path = Str_MainPath & "\binrc\resfile.txt"

        ' The record file is deleted and rewritten for each display, so every gdisx run sees
        ' exactly one record with that display's adapter and display index.
        For ir = 0 To 2
            Adapter_a = AMD_Adapindx(ir)
            Disp_d = AMD_Disindex(ir)
            If Disp_d <> 55 Then
                If IO.File.Exists(file_path) Then
                    IO.File.Delete(file_path)
                End If

                Dim rs As Integer = FreeFile()
                FileOpen(rs, file_path, OpenMode.Output)


                ' The line order (adapter, display, TimingStandard at index 2, and so on) is what
                ' btn_del expects when it reads records back from the "list" output.
                Select Case reso2

                    Case "3840x800@60"
                        PrintLine(rs, "AdapterIndex      " & Adapter_a)
                        PrintLine(rs, "DisplayIndex      " & Disp_d)
                        PrintLine(rs, "TimingStandard    8")
                        PrintLine(rs, "PossibleStandard  0")
                        PrintLine(rs, "RefreshRate       60")
                        PrintLine(rs, "Width             3840")
                        PrintLine(rs, "Height            800")
                        PrintLine(rs, "TimingFlags       4108")
                        PrintLine(rs, "HTotal            4240")
                        PrintLine(rs, "HDisplay          3840")
                        PrintLine(rs, "HSyncStart        3912")
                        PrintLine(rs, "HSyncWidth        128")
                        PrintLine(rs, "VTotal            831")
                        PrintLine(rs, "VDisplay          800")
                        PrintLine(rs, "VSyncStart        803")
                        PrintLine(rs, "VSyncWidth        6")
                        ' PixelClock is HTotal × VTotal × 60 in units of 10 kHz. For example, 4240
                        ' × 831 × 60 = 211,406,400 Hz, which rounds to 21141. The other modes
                        ' follow the same rule: 4224 × 748 × 60 gives 18957, and 3392 × 806 × 60
                        ' gives 16404.
                        PrintLine(rs, "PixelClock        21141")
                        PrintLine(rs, "HOverscanRight    0")
                        PrintLine(rs, "HOverscanLeft     0")
                        PrintLine(rs, "VOverscanBottom   0")
                        PrintLine(rs, "VOverscanTop      0")
                        FileClose(rs)
                    Case "3840x720@60"
                        PrintLine(rs, "AdapterIndex      " & Adapter_a)
                        PrintLine(rs, "DisplayIndex      " & Disp_d)
                        PrintLine(rs, "TimingStandard    8")
                        PrintLine(rs, "PossibleStandard  0")
                        PrintLine(rs, "RefreshRate       60")
                        PrintLine(rs, "Width             3840")
                        PrintLine(rs, "Height            720")
                        PrintLine(rs, "TimingFlags       4100")
                        PrintLine(rs, "HTotal            4224")
                        PrintLine(rs, "HDisplay          3840")
                        PrintLine(rs, "HSyncStart        3904")
                        PrintLine(rs, "HSyncWidth        128")
                        PrintLine(rs, "VTotal            748")
                        PrintLine(rs, "VDisplay          720")
                        PrintLine(rs, "VSyncStart        727")
                        PrintLine(rs, "VSyncWidth        5")
                        PrintLine(rs, "PixelClock        18957")
                        PrintLine(rs, "HOverscanRight    0")
                        PrintLine(rs, "HOverscanLeft     0")
                        PrintLine(rs, "VOverscanBottom   0")
                        PrintLine(rs, "VOverscanTop      0")
                        FileClose(rs)
                    Case "3072x768@60"
                        PrintLine(rs, "AdapterIndex      " & Adapter_a)
                        PrintLine(rs, "DisplayIndex      " & Disp_d)
                        PrintLine(rs, "TimingStandard    8")
                        PrintLine(rs, "PossibleStandard  0")
                        PrintLine(rs, "RefreshRate       60")
                        PrintLine(rs, "Width             3072")
                        PrintLine(rs, "Height            768")
                        PrintLine(rs, "TimingFlags       4108")
                        PrintLine(rs, "HTotal            3392")
                        PrintLine(rs, "HDisplay          3072")
                        PrintLine(rs, "HSyncStart        3096")
                        PrintLine(rs, "HSyncWidth        136")
                        PrintLine(rs, "VTotal            806")
                        PrintLine(rs, "VDisplay          768")
                        PrintLine(rs, "VSyncStart        771")
                        PrintLine(rs, "VSyncWidth        6")
                        PrintLine(rs, "PixelClock        16404")
                        PrintLine(rs, "HOverscanRight    0")
                        PrintLine(rs, "HOverscanLeft     0")
                        PrintLine(rs, "VOverscanBottom   0")
                        PrintLine(rs, "VOverscanTop      0")
                        FileClose(rs)

                End Select
                ' The path is wrapped in quotes so a folder name with spaces reaches the tool as
                ' one argument.
                myStartInfo.FileName = Str_MainPath & "\binrc\gdisx.exe"
                myStartInfo.Arguments = ("over """ & file_path & """")
                myStartInfo.WindowStyle = ProcessWindowStyle.Hidden
                myProc = Process.Start(myStartInfo)
                ' After 20 seconds the tool is killed and the handler returns, so later slots are
                ' not processed and the final delete does not run.
                If Not myProc.WaitForExit(20000) Then
                    MessageBox.Show(ww3, w9)
                    myProc.Kill()
                    Exit Sub
                End If
            End If
        Next
        ' Removes the record written for the last processed display.
        IO.File.Delete(file_path)
    End Sub

    ''' <summary>
    ''' For each record of the "list" output, writes its first 21 lines back with TimingStandard
    ''' replaced by 16, and runs gdisx.exe "over" on the result, one record per run.
    ''' </summary>
    Private Sub btn_del_Click(sender As Object, e As EventArgs) Handles btn_del.Click
        Dim myProc As New Process
        Dim myStartInfo As New ProcessStartInfo
        Dim sArray(20) As String
        Dim len_reso As Integer
        Dim i As Integer
        len_reso = 0
        ' Fills AMDList_STR and AMDList_Len, or ends the program if the tool times out or writes
        ' no file.
        AMDList_file()
        ' Any exception ends the loop and is shown; OverDel_file.txt may stay on disk.
        Try
            For j = 0 To AMDList_Len - 1
                For i = (j * 22) To (j * 22 + 20)
                    sArray(len_reso) = AMDList_STR(i)
                    len_reso = len_reso + 1
                Next i
                ' Index 2 holds the TimingStandard line in the record layout btn_create writes.
                ' Only that line changes, and the other 20 go back exactly as listed.
                sArray(2) = "TimingStandard    16"
                IO.File.WriteAllLines(Str_MainPath & "\binrc\OverDel_file.txt", sArray)
                myStartInfo.FileName = Str_MainPath & "\binrc\gdisx.exe"
                myStartInfo.Arguments = ("over """ & Str_MainPath & "\binrc\OverDel_file.txt""")
                myStartInfo.WindowStyle = ProcessWindowStyle.Hidden
                myProc = Process.Start(myStartInfo)

                ' Unlike btn_create, a timeout here ends the whole program.
                If Not myProc.WaitForExit(20000) Then
                    MessageBox.Show(ww4, w9)
                    myProc.Kill()
                    End
                End If
                ' Resets the write position so the next record fills sArray from slot 0 again.
                len_reso = 0
            Next
            IO.File.Delete(Str_MainPath & "\binrc\OverDel_file.txt")
        Catch ex As Exception
            MessageBox.Show(ex.Message, w9)
        End Try
    End Sub

    ''' <summary>
    ''' Shows each display's name on the screen it belongs to. The names are "Screen 1" to "Screen
    ''' 3", so the last character gives the form number, and Show_dis places that form at Windows'
    ''' bounds for slot i.
    ''' </summary>
    Private Sub btn_recog_Click(sender As Object, e As EventArgs) Handles btn_recog.Click
        For i = 0 To AMDScreen_Len - 1
            Dim disp_t As String
            disp_t = AMDScreen_Name(i)
            Dim Disp_m As Integer
            ' CInt of the last character. For "Screen 2" this is 2. Because GetArrange aligned AMD
            ' slot i with Windows slot i, the name and the position refer to the same monitor.
            Disp_m = CInt(Strings.Right(disp_t, 1))
            Show_dis(Disp_m, i)
        Next
    End Sub

    ''' <summary>
    ''' Reads which display name the user dropped into each block and starts gcomx.exe to combine
    ''' those displays in the chosen arrangement, then ends the program.
    ''' </summary>
    Private Sub btn_EFinity_Click(sender As Object, e As EventArgs) Handles btn_EFinity.Click
        Dim Str_reso As String
        Dim Str_up As String
        Dim disp_h As Integer
        Dim disp_w As Integer
        Dim disp_1 As Integer
        Dim disp_2 As Integer
        Dim disp_3 As Integer
        Dim disp_4 As Integer
        Dim disp_5 As Integer
        Dim disp_6 As Integer
        Dim myProc As New Process
        Dim myStartInfo As New ProcessStartInfo

        Str_up = " s0 "
        Tmr_refresh.Enabled = False
        ' w1 is the only choice offered when two or three displays are not present, so nothing is
        ' combined.
        If Comb_1.Text = w1 Then    ' Not support single disp
            Exit Sub
        ElseIf Comb_1.Text = "" Then
            Exit Sub
        End If

        ' For "Screen 2", characters 0 to 6 are "Screen " and character 7 is "2". Subtracting 1
        ' gives slot 1 of AMD_Disindex. An empty block gets 55, which the layout checks below
        ' reject.
        If LabBlock1.Text <> "" Then
            disp_1 = CDbl(LabBlock1.Text.Substring(7, 1)) - 1
        Else
            disp_1 = 55
        End If

        If LabBlock2.Text <> "" Then
            disp_2 = CDbl(LabBlock2.Text.Substring(7, 1)) - 1
        Else
            disp_2 = 55
        End If
        If LabBlock3.Text <> "" Then
            disp_3 = CDbl(LabBlock3.Text.Substring(7, 1)) - 1
        Else
            disp_3 = 55
        End If
        If LabBlock4.Text <> "" Then
            disp_4 = CDbl(LabBlock4.Text.Substring(7, 1)) - 1
        Else
            disp_4 = 55
        End If
        If LabBlock5.Text <> "" Then
            disp_5 = CDbl(LabBlock5.Text.Substring(7, 1)) - 1
        Else
            disp_5 = 55
        End If
        If LabBlock6.Text <> "" Then
            disp_6 = CDbl(LabBlock6.Text.Substring(7, 1)) - 1
        Else
            disp_6 = 55
        End If

        Str_reso = Comb_1.Text
        ' Example for "1 x 3" with adapter 0 and blocks holding Screen 2, Screen 1 and Screen 3:
        ' the argument is "e0,3,1 m" followed by AMD_Disindex(1), AMD_Disindex(0) and
        ' AMD_Disindex(2), joined by commas.
        Select Case Str_reso
            Case "1 x 2"
                If (disp_1 = 55 Or disp_2 = 55) Then
                    MsgBox(w2, MsgBoxStyle.OkOnly, w3)
                    Exit Sub
                End If
                myStartInfo.FileName = Str_MainPath & "\binrc\gcomx.exe"

                ' "1 x N" sends ",N,1" and "N x 1" sends ",1,N". The adapter index always comes
                ' from slot 0.
                myStartInfo.Arguments = ("e" & AMD_Adapindx(0) & ",2,1 m" & AMD_Disindex(disp_1) & "," & AMD_Disindex(disp_2))
                disp_w = AMD_Width(0) * 1
                disp_h = AMD_Height(0) * 2
                Str_up = " s0 "
            Case "2 x 1"
                If (disp_1 = 55 Or disp_2 = 55) Then
                    MsgBox(w2, MsgBoxStyle.OkOnly, w3)
                    Exit Sub
                End If
                myStartInfo.FileName = Str_MainPath & "\binrc\gcomx.exe"
                myStartInfo.Arguments = ("e" & AMD_Adapindx(0) & ",1,2 m" & AMD_Disindex(disp_1) & "," & AMD_Disindex(disp_2))
                disp_w = AMD_Width(0) * 2
                disp_h = AMD_Height(0) * 1
                Str_up = " s0 "

            Case "1 x 3"
                If (disp_1 = 55 Or disp_2 = 55 Or disp_3 = 55) Then
                    MsgBox(w2, MsgBoxStyle.OkOnly, w3)
                    Exit Sub
                End If
                myStartInfo.FileName = Str_MainPath & "\binrc\gcomx.exe"
                myStartInfo.Arguments = ("e" & AMD_Adapindx(0) & ",3,1 m" & AMD_Disindex(disp_1) & "," & AMD_Disindex(disp_2) & "," & AMD_Disindex(disp_3))
                disp_w = AMD_Width(0) * 1
                disp_h = AMD_Height(0) * 3
                Str_up = " s0 "

            Case "3 x 1"
                If (disp_1 = 55 Or disp_2 = 55 Or disp_3 = 55) Then
                    MsgBox(w2, MsgBoxStyle.OkOnly, w3)
                    Exit Sub
                End If
                myStartInfo.FileName = Str_MainPath & "\binrc\gcomx.exe"
                myStartInfo.Arguments = ("e" & AMD_Adapindx(0) & ",1,3 m" & AMD_Disindex(disp_1) & "," & AMD_Disindex(disp_2) & "," & AMD_Disindex(disp_3))
                disp_w = AMD_Width(0) * 3
                disp_h = AMD_Height(0) * 1
                Str_up = " s0 "

        End Select
        ' The tool is started without waiting for it. The message box blocks until it is closed,
        ' and End then closes the application.
        myStartInfo.WindowStyle = ProcessWindowStyle.Hidden
        myProc = Process.Start(myStartInfo)
        MsgBox(w10 & vbNewLine & w11 & vbNewLine & w12 & vbNewLine & w12a & vbNewLine & w13, MsgBoxStyle.OkOnly, w9)
        End
    End Sub

    ''' <summary>
    ''' Launches the same fixed path that Main_Load checked before showing this button.
    ''' </summary>
    Private Sub btn_ccc_Click(sender As Object, e As EventArgs) Handles btn_ccc.Click
        Dim myProc_ccc As New Process
        Dim myStartInfo_ccc As New ProcessStartInfo

        myStartInfo_ccc.FileName = "C:\Program Files (x86)\AMD\CNext\CCCSlim\ccc.exe"
        myStartInfo_ccc.WindowStyle = ProcessWindowStyle.Hidden
        myProc_ccc = Process.Start(myStartInfo_ccc)
    End Sub

    ''' <summary>
    ''' Every name returns to the list and every block is cleared, so each name can be placed
    ''' exactly once in the new layout.
    ''' </summary>
    Private Sub comb_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Comb_1.SelectedIndexChanged
        LabBlock1.Text = ""
        LabBlock2.Text = ""
        LabBlock3.Text = ""
        LabBlock4.Text = ""
        LabBlock5.Text = ""
        LabBlock6.Text = ""
        lb_screenlist.Items.Clear()

        For j = 1 To AMDScreen_Len
            lb_screenlist.Items.Add(AMDScreen_Name(j - 1))
        Next
        Eyefinity_type()
    End Sub

    ''' <summary>
    ''' Main_Load removes the standard border, so these Paint handlers draw the only visible
    ''' outline: dashed for blocks 1 to 3 and outset for blocks 4 to 6.
    ''' </summary>
    Private Sub LabBlock1_Paint(sender As Object, e As PaintEventArgs) Handles LabBlock1.Paint
        ControlPaint.DrawBorder(e.Graphics, LabBlock1.ClientRectangle,
                                System.Drawing.Color.Blue, ButtonBorderStyle.Dashed)
    End Sub

    Private Sub LabBlock2_Paint(sender As Object, e As PaintEventArgs) Handles LabBlock2.Paint
        ControlPaint.DrawBorder(e.Graphics, LabBlock2.ClientRectangle,
                                System.Drawing.Color.Blue, ButtonBorderStyle.Dashed)
    End Sub

    Private Sub LabBlock3_Paint(sender As Object, e As PaintEventArgs) Handles LabBlock3.Paint
        ControlPaint.DrawBorder(e.Graphics, LabBlock3.ClientRectangle,
                                System.Drawing.Color.Blue, ButtonBorderStyle.Dashed)
    End Sub

    Private Sub LabBlock4_Paint(sender As Object, e As PaintEventArgs) Handles LabBlock4.Paint
        ControlPaint.DrawBorder(e.Graphics, LabBlock4.ClientRectangle,
                                System.Drawing.Color.Blue, ButtonBorderStyle.Outset)
    End Sub

    Private Sub LabBlock5_Paint(sender As Object, e As PaintEventArgs) Handles LabBlock5.Paint
        ControlPaint.DrawBorder(e.Graphics, LabBlock5.ClientRectangle,
                                System.Drawing.Color.Blue, ButtonBorderStyle.Outset)
    End Sub

    Private Sub LabBlock6_Paint(sender As Object, e As PaintEventArgs) Handles LabBlock6.Paint
        ControlPaint.DrawBorder(e.Graphics, LabBlock6.ClientRectangle,
                                System.Drawing.Color.Blue, ButtonBorderStyle.Outset)
    End Sub

    ''' <summary>
    ''' Any dragged string is appended, whether it comes from a block or from the list itself.
    ''' </summary>
    Private Sub lb_screenlist_DragDrop(sender As Object, e As DragEventArgs) Handles lb_screenlist.DragDrop
        Dim Str_screen As String = e.Data.GetData(DataFormats.StringFormat)
        lb_screenlist.Items.Add(Str_screen)

    End Sub

    ''' <summary>
    ''' The list accepts every drag. The blocks refuse a drag when they already hold a name.
    ''' </summary>
    Private Sub lb_screenlist_DragEnter(sender As Object, e As DragEventArgs) Handles lb_screenlist.DragEnter
        e.Effect = DragDropEffects.All
    End Sub

#Region "Draging part"
    ''' <summary>
    ''' Starts a move of this block's name. The text is cleared only when the target reports
    ''' DragDropEffects.All, so a refused drop leaves the name in place.
    ''' </summary>
    Private Sub LabBlock1_MouseDown(sender As Object, e As MouseEventArgs) Handles LabBlock1.MouseDown
        If LabBlock1.Text = "" Then
            Exit Sub
        End If
        Dim Disp_drag As String
        Dim ef_E As DragDropEffects
        Disp_drag = LabBlock1.Text
        ef_E = DoDragDrop(Disp_drag, DragDropEffects.All)

        If ef_E = DragDropEffects.All Then
            LabBlock1.Text = ""
        End If

    End Sub

    Private Sub LabBlock2_MouseDown(sender As Object, e As MouseEventArgs) Handles LabBlock2.MouseDown
        If LabBlock2.Text = "" Then
            Exit Sub
        End If
        Dim Disp_drag As String
        Dim ef_E As DragDropEffects
        Disp_drag = LabBlock2.Text
        ef_E = DoDragDrop(Disp_drag, DragDropEffects.All)

        If ef_E = DragDropEffects.All Then
            LabBlock2.Text = ""
        End If
    End Sub

    Private Sub LabBlock3_MouseDown(sender As Object, e As MouseEventArgs) Handles LabBlock3.MouseDown
        If LabBlock3.Text = "" Then
            Exit Sub
        End If
        Dim Disp_drag As String
        Dim ef_E As DragDropEffects
        Disp_drag = LabBlock3.Text
        ef_E = DoDragDrop(Disp_drag, DragDropEffects.All)

        If ef_E = DragDropEffects.All Then
            LabBlock3.Text = ""
        End If
    End Sub

    Private Sub LabBlock4_MouseDown(sender As Object, e As MouseEventArgs) Handles LabBlock4.MouseDown
        If LabBlock4.Text = "" Then
            Exit Sub
        End If
        Dim Disp_drag As String
        Dim ef_E As DragDropEffects
        Disp_drag = LabBlock4.Text
        ef_E = DoDragDrop(Disp_drag, DragDropEffects.All)

        If ef_E = DragDropEffects.All Then
            LabBlock4.Text = ""
        End If
    End Sub

    Private Sub LabBlock5_MouseDown(sender As Object, e As MouseEventArgs) Handles LabBlock5.MouseDown
        If LabBlock5.Text = "" Then
            Exit Sub
        End If
        Dim Disp_drag As String
        Dim ef_E As DragDropEffects
        Disp_drag = LabBlock5.Text
        ef_E = DoDragDrop(Disp_drag, DragDropEffects.All)

        If ef_E = DragDropEffects.All Then
            LabBlock5.Text = ""
        End If
    End Sub

    Private Sub LabBlock6_MouseDown(sender As Object, e As MouseEventArgs) Handles LabBlock6.MouseDown
        If LabBlock6.Text = "" Then
            Exit Sub
        End If
        Dim Disp_drag As String
        Dim ef_E As DragDropEffects
        Disp_drag = LabBlock6.Text
        ef_E = DoDragDrop(Disp_drag, DragDropEffects.All)

        If ef_E = DragDropEffects.All Then
            LabBlock6.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Starts a move of the list item under the cursor. A click on empty space returns NoMatches
    ''' and starts no drag.
    ''' </summary>
    Private Sub lb_screenlist_MouseDown(sender As Object, e As MouseEventArgs) Handles lb_screenlist.MouseDown
        If lb_screenlist.Items.Count = 0 Then
            Exit Sub
        End If
        Dim index As Integer = lb_screenlist.IndexFromPoint(e.X, e.Y)
        If index <> ListBox.NoMatches Then
            Dim Disp_drag As String
            Dim ef_E As DragDropEffects
            Disp_drag = lb_screenlist.Items(index).ToString()
            ef_E = DoDragDrop(Disp_drag, DragDropEffects.All)
            If ef_E = DragDropEffects.All Then
                ' The index is looked up again from the same mouse-down coordinates after the
                ' drop.
                lb_screenlist.Items.RemoveAt(lb_screenlist.IndexFromPoint(e.X, e.Y))
            End If
        End If
    End Sub
#End Region

#Region "DragDrop part"
    ''' <summary>
    ''' The block takes the dropped name. DragEnter has already ensured the block was empty.
    ''' </summary>
    Private Sub LabBlock1_DragDrop(sender As Object, e As DragEventArgs) Handles LabBlock1.DragDrop
        Dim Str_screen As String = e.Data.GetData(DataFormats.StringFormat)
        LabBlock1.Text = Str_screen
    End Sub

    ''' <summary>
    ''' Leaving Effect at None for an occupied block refuses the drop, so the source keeps its item
    ''' and each block holds at most one name.
    ''' </summary>
    Private Sub LabBlock1_DragEnter(sender As Object, e As DragEventArgs) Handles LabBlock1.DragEnter
        If LabBlock1.Text <> "" Then
            Exit Sub
        End If
        e.Effect = DragDropEffects.All
    End Sub

    Private Sub LabBlock2_DragDrop(sender As Object, e As DragEventArgs) Handles LabBlock2.DragDrop
        Dim Str_screen As String = e.Data.GetData(DataFormats.StringFormat)
        LabBlock2.Text = Str_screen
    End Sub

    Private Sub LabBlock2_DragEnter(sender As Object, e As DragEventArgs) Handles LabBlock2.DragEnter
        If LabBlock2.Text <> "" Then
            Exit Sub
        End If
        e.Effect = DragDropEffects.All
    End Sub

    Private Sub LabBlock3_DragDrop(sender As Object, e As DragEventArgs) Handles LabBlock3.DragDrop
        Dim Str_screen As String = e.Data.GetData(DataFormats.StringFormat)
        LabBlock3.Text = Str_screen
    End Sub

    Private Sub LabBlock3_DragEnter(sender As Object, e As DragEventArgs) Handles LabBlock3.DragEnter
        If LabBlock3.Text <> "" Then
            Exit Sub
        End If
        e.Effect = DragDropEffects.All
    End Sub

    Private Sub LabBlock4_DragDrop(sender As Object, e As DragEventArgs) Handles LabBlock4.DragDrop
        Dim Str_screen As String = e.Data.GetData(DataFormats.StringFormat)
        LabBlock4.Text = Str_screen
    End Sub

    Private Sub LabBlock4_DragEnter(sender As Object, e As DragEventArgs) Handles LabBlock4.DragEnter
        If LabBlock4.Text <> "" Then
            Exit Sub
        End If
        e.Effect = DragDropEffects.All
    End Sub

    Private Sub LabBlock5_DragDrop(sender As Object, e As DragEventArgs) Handles LabBlock5.DragDrop
        Dim Str_screen As String = e.Data.GetData(DataFormats.StringFormat)
        LabBlock5.Text = Str_screen
    End Sub

    Private Sub LabBlock5_DragEnter(sender As Object, e As DragEventArgs) Handles LabBlock5.DragEnter
        If LabBlock5.Text <> "" Then
            Exit Sub
        End If
        e.Effect = DragDropEffects.All
    End Sub

    Private Sub LabBlock6_DragDrop(sender As Object, e As DragEventArgs) Handles LabBlock6.DragDrop
        Dim Str_screen As String = e.Data.GetData(DataFormats.StringFormat)
        LabBlock6.Text = Str_screen
    End Sub

    Private Sub LabBlock6_DragEnter(sender As Object, e As DragEventArgs) Handles LabBlock6.DragEnter
        If LabBlock6.Text <> "" Then
            Exit Sub
        End If
        e.Effect = DragDropEffects.All
    End Sub
#End Region


    ''' <summary>
    ''' Runs gdisx.exe "get", parses its output into the AMD_* arrays and sets AMDScreen_Len. The
    ''' program ends if the tool is missing, times out or produces no file.
    ''' </summary>
    Public Sub AMDGet_file()
        If My.Computer.FileSystem.FileExists(Str_MainPath & "\binrc\gdisx.exe") = False Then
            MessageBox.Show(w4, w7)
            End
        End If
        ' Deleting any stale file first means the existence check after the run proves that the
        ' tool wrote fresh output.
        If My.Computer.FileSystem.FileExists(Str_MainPath & "\binrc\get_file.txt") = True Then
            IO.File.Delete(Str_MainPath & "\binrc\get_file.txt")
        End If

        Dim str_len As Integer
        Dim screen_case As Integer
        Dim i As Integer
        Dim line_len As Integer
        Dim myProc As New Process
        Dim myStartInfo As New ProcessStartInfo
        Dim dif_data As Integer

        myStartInfo.FileName = Str_MainPath & "\binrc\gdisx.exe"
        myStartInfo.Arguments = ("get """ & Str_MainPath & "\binrc\get_file.txt""")
        myStartInfo.WindowStyle = ProcessWindowStyle.Hidden
        myProc = Process.Start(myStartInfo)
        If Not myProc.WaitForExit(20000) Then
            MessageBox.Show(w5, w7)
            myProc.Kill()
            End
        End If
        If Not My.Computer.FileSystem.FileExists(Str_MainPath & "\binrc\get_file.txt") Then
            MessageBox.Show(w6, w7)
            End
        End If
        AMDGet_STR = IO.File.ReadAllLines(Str_MainPath & "\binrc\get_file.txt")
        IO.File.Delete(Str_MainPath & "\binrc\get_file.txt")
        str_len = AMDGet_STR.Length
        ' Records are 13 lines each, and the +1 allows a last record without a trailing separator
        ' line. For example, 25 lines give 26 / 13 = 2 records, with the Double result rounded
        ' when stored in the Integer.
        screen_case = (str_len + 1) / 13
        AMDScreen_Len = 0
        For i = 0 To (screen_case - 1)
            dif_data = i * 13
            line_len = AMDGet_STR(dif_data + 8).Length
            Dim orient As Integer
            ' Each value is the text from character 16 to the end of its line. A record whose
            ' orientation reads -1 is dropped and leaves no slot.
            orient = CInt(AMDGet_STR(dif_data + 8).Substring(16, line_len - 16))
            If orient <> -1 Then
                line_len = AMDGet_STR(dif_data).Length
                ' Values are stored at the next free slot, AMDScreen_Len, so the kept records
                ' fill slots 0..AMDScreen_Len-1 with no gap where a record was dropped. Offsets
                ' used: 0 adapter, 1 display, 2 width, 3 height, 6 X, 7 Y, 8 orientation.
                AMD_Adapindx(AMDScreen_Len) = CInt(AMDGet_STR(dif_data).Substring(16, line_len - 16))
                line_len = AMDGet_STR(dif_data + 1).Length
                AMD_Disindex(AMDScreen_Len) = CInt(AMDGet_STR(dif_data + 1).Substring(16, line_len - 16))
                line_len = AMDGet_STR(dif_data + 2).Length
                AMD_Width(AMDScreen_Len) = CInt(AMDGet_STR(dif_data + 2).Substring(16, line_len - 16))
                line_len = AMDGet_STR(dif_data + 3).Length
                AMD_Height(AMDScreen_Len) = CInt(AMDGet_STR(dif_data + 3).Substring(16, line_len - 16))
                line_len = AMDGet_STR(dif_data + 6).Length
                AMD_Xpos(AMDScreen_Len) = CInt(AMDGet_STR(dif_data + 6).Substring(16, line_len - 16))
                line_len = AMDGet_STR(dif_data + 7).Length
                AMD_Ypos(AMDScreen_Len) = CInt(AMDGet_STR(dif_data + 7).Substring(16, line_len - 16))
                line_len = AMDGet_STR(dif_data + 8).Length
                AMD_Orient(AMDScreen_Len) = CInt(AMDGet_STR(dif_data + 8).Substring(16, line_len - 16))
                AMDScreen_Len = AMDScreen_Len + 1
            End If

        Next
    End Sub

    ''' <summary>
    ''' Runs gdisx.exe "list" and keeps its lines for btn_del. The record count is the line count
    ''' divided by 22, so 44 lines give 2 records.
    ''' </summary>
    Public Sub AMDList_file()

        If My.Computer.FileSystem.FileExists(Str_MainPath & "\binrc\List_file.txt") = True Then
            IO.File.Delete(Str_MainPath & "\binrc\List_file.txt")
        End If

        Dim str_len As Integer
        Dim myProc As New Process
        Dim myStartInfo As New ProcessStartInfo

        myStartInfo.FileName = Str_MainPath & "\binrc\gdisx.exe"
        myStartInfo.Arguments = ("list """ & Str_MainPath & "\binrc\List_file.txt""")
        myStartInfo.WindowStyle = ProcessWindowStyle.Hidden
        myProc = Process.Start(myStartInfo)
        If Not myProc.WaitForExit(20000) Then
            MessageBox.Show(ww1, w9)
            myProc.Kill()
            End
        End If
        If Not My.Computer.FileSystem.FileExists(Str_MainPath & "\binrc\List_file.txt") Then
            MessageBox.Show(ww2, w9)
            End
        End If
        AMDList_STR = IO.File.ReadAllLines(Str_MainPath & "\binrc\List_file.txt")
        IO.File.Delete(Str_MainPath & "\binrc\List_file.txt")
        str_len = AMDList_STR.Length
        AMDList_Len = str_len / 22

    End Sub

    ''' <summary>
    ''' Runs gdisx.exe "bios" and counts 6-line records, with +1 for a missing final separator, so 5
    ''' lines give 1 record. With no records, or on a timeout or missing file, it shows a message
    ''' and ends the program.
    ''' </summary>
    Public Sub AMDCheck()
        If My.Computer.FileSystem.FileExists(Str_MainPath & "\binrc\binfo.txt") = True Then
            IO.File.Delete(Str_MainPath & "\binrc\binfo.txt")
        End If

        Dim Gpu_Count As Integer
        Dim myProc As New Process
        Dim myStartInfo As New ProcessStartInfo

        myStartInfo.FileName = Str_MainPath & "\binrc\gdisx.exe"
        myStartInfo.Arguments = ("bios """ & Str_MainPath & "\binrc\binfo.txt""")
        myStartInfo.WindowStyle = ProcessWindowStyle.Hidden
        myProc = Process.Start(myStartInfo)
        If Not myProc.WaitForExit(20000) Then
            MessageBox.Show(ww5, w7)
            myProc.Kill()
            End
        End If
        If Not My.Computer.FileSystem.FileExists(Str_MainPath & "\binrc\binfo.txt") Then
            MessageBox.Show(ww6, w7)
            End
        End If
        Dim AMDChk_STR() As String
        Dim str_len As Integer
        AMDChk_STR = IO.File.ReadAllLines(Str_MainPath & "\binrc\binfo.txt")
        IO.File.Delete(Str_MainPath & "\binrc\binfo.txt")
        str_len = AMDChk_STR.Length
        Gpu_Count = (str_len + 1) / 6
        If Gpu_Count = 0 Then
            MessageBox.Show(w8 & "(A)", w7)
            End
        End If

    End Sub

    ''' <summary>
    ''' Names the kept records "Screen 1", "Screen 2" and so on, in slot order. A fourth record
    ''' would raise an exception that the empty Catch swallows, but callers end the program before
    ''' that can happen.
    ''' </summary>
    Sub AMD_ScreenConf()
        Try
            Dim Str As String
            Dim Ci As Integer

            For ik = 0 To AMDScreen_Len - 1
                Ci = ik + 1
                Str = "Screen " & Ci
                AMDScreen_Name(ik) = Str
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies Windows' screen bounds into the Screen_* arrays. A seventh screen would raise an
    ''' index exception, which the empty Catch swallows, so only the first six are recorded while
    ''' ScreenLen still holds the full count.
    ''' </summary>
    Sub ScreenConf()
        Dim i As Integer
        Dim Screens() As Screen = Screen.AllScreens
        ScreenLen = Screens.Length
        Try
            For i = 0 To ScreenLen - 1
                Screen_Xpos(i) = Screen.AllScreens(i).Bounds.X
                Screen_Ypos(i) = Screen.AllScreens(i).Bounds.Y
                Screen_Width(i) = Screen.AllScreens(i).Bounds.Width
                Screen_Height(i) = Screen.AllScreens(i).Bounds.Height
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list and layout choices from AMDScreen_Len. Setting SelectedIndex raises
    ''' comb_1_SelectedIndexChanged, which refills the list and places the blocks again.
    ''' </summary>
    Sub Eyefinity_Setting()
        Comb_1.Items.Clear()
        lb_screenlist.Items.Clear()
        LabBlock1.Text = ""
        LabBlock2.Text = ""
        LabBlock3.Text = ""
        LabBlock4.Text = ""
        LabBlock5.Text = ""
        LabBlock6.Text = ""

        For j = 1 To AMDScreen_Len
            lb_screenlist.Items.Add(AMDScreen_Name(j - 1))
        Next

        ' Two displays offer the two-screen layouts and preselect "2 x 1". Three displays add the
        ' three-screen layouts and preselect "3 x 1".
        If AMDScreen_Len = 2 Then
            Comb_1.Items.Add("1 x 2")
            Comb_1.Items.Add("2 x 1")
            Comb_1.SelectedIndex = 1
        ElseIf AMDScreen_Len = 3 Then
            Comb_1.Items.Add("1 x 2")
            Comb_1.Items.Add("2 x 1")
            Comb_1.Items.Add("1 x 3")
            Comb_1.Items.Add("3 x 1")
            Comb_1.SelectedIndex = 3
        Else
            Comb_1.Items.Add(w1)
            Comb_1.SelectedIndex = 0
            LabBlock1.Visible = False
            LabBlock2.Visible = False
            LabBlock3.Visible = False
            LabBlock4.Visible = False
            LabBlock5.Visible = False
            LabBlock6.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows and positions one block per screen of the selected layout, starting at (2, 2) with a
    ''' 1-pixel gap. "1 x N" stacks the blocks downward at y = 2, 93 and 184, and "N x 1" places
    ''' them rightward at x = 2, 163 and 324.
    ''' </summary>
    Sub Eyefinity_type()
        If Comb_1.Text = "1 x 2" Then
            LabBlock1.Visible = True
            LabBlock1.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock1.Location = New System.Drawing.Point(2, 2)

            LabBlock2.Visible = True
            LabBlock2.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock2.Location = New System.Drawing.Point(2, (2 + BSizeH1 + 1))

            LabBlock3.Visible = False
            LabBlock4.Visible = False
            LabBlock5.Visible = False
            LabBlock6.Visible = False

        ElseIf Comb_1.Text = "1 x 3" Then
            LabBlock1.Visible = True
            LabBlock1.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock1.Location = New System.Drawing.Point(2, 2)

            LabBlock2.Visible = True
            LabBlock2.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock2.Location = New System.Drawing.Point(2, (2 + BSizeH1 + 1))

            LabBlock3.Visible = True
            LabBlock3.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            ' 2 + 90 × 2 + 2 = 184, which is one block height plus a 1-pixel gap below the second
            ' block at y = 93.
            LabBlock3.Location = New System.Drawing.Point(2, (2 + (BSizeH1 * 2) + 2))

            LabBlock4.Visible = False
            LabBlock5.Visible = False
            LabBlock6.Visible = False

        ElseIf Comb_1.Text = "2 x 1" Then
            LabBlock1.Visible = True
            LabBlock1.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock1.Location = New System.Drawing.Point(2, 2)

            LabBlock2.Visible = True
            LabBlock2.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock2.Location = New System.Drawing.Point((2 + BSizeW1 + 1), 2)

            LabBlock3.Visible = False
            LabBlock4.Visible = False
            LabBlock5.Visible = False
            LabBlock6.Visible = False

        ElseIf Comb_1.Text = "2 x 2" Then
            LabBlock1.Visible = True
            LabBlock1.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock1.Location = New System.Drawing.Point(2, 2)

            LabBlock2.Visible = True
            LabBlock2.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock2.Location = New System.Drawing.Point(2, (2 + BSizeH1 + 1))

            LabBlock3.Visible = True
            LabBlock3.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock3.Location = New System.Drawing.Point((2 + BSizeW1 + 1), 2)

            LabBlock4.Visible = True
            LabBlock4.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock4.Location = New System.Drawing.Point((2 + BSizeW1 + 1), (2 + BSizeH1 + 1))

            LabBlock5.Visible = False
            LabBlock6.Visible = False
        ElseIf Comb_1.Text = "3 x 1" Then
            LabBlock1.Visible = True
            LabBlock1.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock1.Location = New System.Drawing.Point(2, 2)

            LabBlock2.Visible = True
            LabBlock2.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock2.Location = New System.Drawing.Point((2 + BSizeW1 + 1), 2)

            LabBlock3.Visible = True
            LabBlock3.Size = New System.Drawing.Size(BSizeW1, BSizeH1)
            LabBlock3.Location = New System.Drawing.Point((2 + (BSizeW1 * 2) + 2), 2)

            LabBlock4.Visible = False
            LabBlock5.Visible = False
            LabBlock6.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Moves identification form 1, 2 or 3 to the top-left corner of Windows screen slot
    ''' screen_index and shows it. Tmr_screen then closes all three. Any other moni_num shows
    ''' nothing but still starts the timer, and the return value is always 1.
    ''' </summary>
    Public Function Show_dis(moni_num As Integer, screen_index As Integer) As Integer
        Select Case moni_num
            Case 1
                Screen1.StartPosition = FormStartPosition.Manual
                Screen1.Location = New System.Drawing.Point(Screen_Xpos(screen_index), Screen_Ypos(screen_index))
                Screen1.BackgroundImageLayout = ImageLayout.Stretch
                Screen1.Show()
            Case 2
                Screen2.StartPosition = FormStartPosition.Manual
                Screen2.Location = New System.Drawing.Point(Screen_Xpos(screen_index), Screen_Ypos(screen_index))
                Screen2.BackgroundImageLayout = ImageLayout.Stretch
                Screen2.Show()
            Case 3
                Screen3.StartPosition = FormStartPosition.Manual
                Screen3.Location = New System.Drawing.Point(Screen_Xpos(screen_index), Screen_Ypos(screen_index))
                Screen3.BackgroundImageLayout = ImageLayout.Stretch
                Screen3.Show()
        End Select
        Tmr_screen.Enabled = True
        Show_dis = 1
    End Function

    ''' <summary>
    ''' Reorders the AMD_* slots so that slot i describes the same monitor as Windows screen slot i.
    ''' It does this by ranking both sets left to right, with ties broken top to bottom, and pairing
    ''' equal ranks.
    ''' </summary>
    Public Sub GetArrange() ' has arrange screen
        Dim disp_x As Integer
        Dim i As Integer
        Dim f As Integer
        Dim Screen_rank() As Integer = {1, 1, 1}
        Dim AMD_rank() As Integer = {1, 1, 1}
        Dim scr(6, 2) As Integer

        ' A rank is 1 plus the number of screens that lie further left, or at the same X and
        ' higher up. For example, Xpos 1920, 0 and 3840 give ranks 2, 1 and 3. Two screens with
        ' identical X and Y get the same rank.
        For i = 0 To AMDScreen_Len - 1
            disp_x = Screen_Xpos(i)
            For f = 0 To AMDScreen_Len - 1
                If disp_x > Screen_Xpos(f) Then
                    Screen_rank(i) = (Screen_rank(i) + 1)
                ElseIf (disp_x = Screen_Xpos(f)) Then
                    If (f <> i) Then
                        If (Screen_Ypos(i) > Screen_Ypos(f)) Then
                            Screen_rank(i) = (Screen_rank(i) + 1)
                        End If
                    End If
                End If
            Next
        Next
        For i = 0 To AMDScreen_Len - 1
            disp_x = AMD_Xpos(i)
            For f = 0 To AMDScreen_Len - 1
                If disp_x > AMD_Xpos(f) Then
                    AMD_rank(i) = (AMD_rank(i) + 1)
                ElseIf (disp_x = AMD_Xpos(f)) Then
                    If (f <> i) Then
                        If (AMD_Ypos(i) > AMD_Ypos(f)) Then
                            AMD_rank(i) = (AMD_rank(i) + 1)
                        End If
                    End If
                End If
            Next
        Next

        ' Column i of scr receives the AMD record whose rank equals Windows slot i's rank. A rank
        ' with no match leaves that column at zero.
        For i = 0 To AMDScreen_Len - 1
            For f = 0 To AMDScreen_Len - 1
                If (AMD_rank(f) = Screen_rank(i)) Then
                    scr(0, i) = AMD_Xpos(f)
                    scr(1, i) = AMD_Ypos(f)
                    scr(2, i) = AMD_Width(f)
                    scr(3, i) = AMD_Height(f)
                    scr(4, i) = AMD_Adapindx(f)
                    scr(5, i) = AMD_Disindex(f)
                    scr(6, i) = AMD_Orient(f)
                End If
            Next
        Next
        ' scr is complete before anything is copied back, so no AMD slot is overwritten while it
        ' is still being read.
        For i = 0 To AMDScreen_Len - 1   'resort

            AMD_Xpos(i) = scr(0, i)
            AMD_Ypos(i) = scr(1, i)
            AMD_Width(i) = scr(2, i)
            AMD_Height(i) = scr(3, i)
            AMD_Adapindx(i) = scr(4, i)
            AMD_Disindex(i) = scr(5, i)
            AMD_Orient(i) = scr(6, i)

        Next

    End Sub

    ''' <summary>
    ''' Rescans the whole layout when the number of screens or any screen's bounds differ from the
    ''' values ScreenConf last stored. It exits after one rescan per tick.
    ''' </summary>
    Private Sub Tmr_refresh_Tick(sender As Object, e As EventArgs) Handles Tmr_refresh.Tick
        Dim Screens() As Screen = Screen.AllScreens
        Dim Compare_Screenlen As Integer
        Dim Compare_Scr_XPos() As Integer = {3, 3, 3, 3, 3, 3}
        Dim Compare_Scr_YPos() As Integer = {3, 3, 3, 3, 3, 3}
        Dim Compare_Scr_width() As Integer = {3, 3, 3, 3, 3, 3}
        Dim Compare_Scr_height() As Integer = {3, 3, 3, 3, 3, 3}
        Dim i As Integer

        Compare_Screenlen = Screens.Length
        Try
            For i = 0 To Compare_Screenlen - 1
                Compare_Scr_XPos(i) = Screen.AllScreens(i).Bounds.X
                Compare_Scr_YPos(i) = Screen.AllScreens(i).Bounds.Y
                Compare_Scr_width(i) = Screen.AllScreens(i).Bounds.Width
                Compare_Scr_height(i) = Screen.AllScreens(i).Bounds.Height

                ' A changed screen count triggers a rescan on the first pass. Otherwise slot i is
                ' compared field by field against the stored bounds.
                If Compare_Screenlen <> ScreenLen OrElse _
                   Screen_Xpos(i) <> Compare_Scr_XPos(i) OrElse _
                   Screen_Ypos(i) <> Compare_Scr_YPos(i) OrElse _
                   Screen_Width(i) <> Compare_Scr_width(i) OrElse _
                   Screen_Height(i) <> Compare_Scr_height(i) Then

                    ' AMDGet_file ends the program on a tool timeout or a missing output file, so
                    ' a failed rescan closes the application. More than three screens end it as
                    ' in Main_Load.
                    AMDGet_file()
                    If AMDScreen_Len > 3 Then
                        End
                    End If
                    ScreenConf()  'Scan screen conf
                    GetArrange()
                    AMD_ScreenConf()
                    Eyefinity_Setting()

                    Eyefinity_type()
                    Exit Sub

                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs once per identification: it closes the three forms Show_dis opened and disables itself
    ''' until the next Show_dis call.
    ''' </summary>
    Private Sub Tmr_screen_Tick(sender As Object, e As EventArgs) Handles Tmr_screen.Tick
        Screen1.Close()
        Screen2.Close()
        Screen3.Close()
        Tmr_screen.Enabled = False
    End Sub

#Region "CH_Language"
    ''' <summary>
    ''' Sets the same message fields as Chinese_SIM in Traditional Chinese script, but it leaves the
    ''' control labels unchanged.
    ''' </summary>
    Sub Chinese_CH()
        w1 = "不支援單屏輸出"
        w2 = "螢幕方塊編號未填完。"
        w3 = "整屏組合"
        w4 = "系統錯誤 : 檔案 1 不存在."
        w5 = "系統錯誤 : 檢查碼 1 沒有回應。"
        w6 = "系統錯誤 : 參考檔案 1 無法建立。"
        w7 = "確認訊息"
        w8 = "系統錯誤 : 顯示卡錯誤。"
        w9 = "系統訊息!"

        ww1 = "系統錯誤 : 檢查碼 2 沒有回應。"
        ww2 = "系統錯誤 : 參考檔案 2 無法建立。"
        ww3 = "系統錯誤 : 檢查碼 3 沒有回應。"
        ww4 = "系統錯誤 : 檢查碼 4 沒有回應。"
        ww5 = "系統錯誤 : 檢查碼 5 沒有回應。"
        ww6 = "系統錯誤 : 參考檔案 5 無法建立。"
        ww7 = "系統錯誤 : 檢查碼 6 沒有回應。"
        ww8 = "系統錯誤 : 檢查碼 7 沒有回應。"

        w10 = "(1). 組完整屏之後進入 Windows 的[螢幕解析度]點選欲設定的解析度。"
        w11 = "(2). 如果找不到欲設定的解析度請重啟系統。"
        w12 = "(3). 重啟系統後進入 AMD CCC 的< Radeon其他設定 >-< 自訂Eyefinity桌面解析度 >"
        w12a = "       自訂解析度>點選欲設定的解析度 **** x ****。"
        w13 = "       【註】詳細設定可以參考書明文件"
    End Sub

    ''' <summary>
    ''' Sets the message fields in Simplified Chinese script and also labels the tab pages, the
    ''' radio buttons, the buttons and the instruction labels.
    ''' </summary>
    Sub Chinese_SIM()
        w1 = "不支持单屏输出"
        w2 = "萤幕方块编号未填完。"
        w3 = "整屏组合"
        w4 = "系统错误 : 档案 1 不存在."
        w5 = "系统错误 : 检查码 1 没有回应。"
        w6 = "系统错误 : 参考档案 1 无法建立。"
        w7 = "确认讯息"
        w8 = "系统错误 : 显卡錯誤。"
        w9 = "系统讯息!"

        ww1 = "系统错误 : 检查码 2 没有回应。"
        ww2 = "系统错误 : 参考档案 2 无法建立。"
        ww3 = "系统错误 : 检查码 3 没有回应。"
        ww4 = "系统错误 : 检查码 4 没有回应。"
        ww5 = "系统错误 : 检查码 5 没有回应。"
        ww6 = "系统错误 : 参考档案 5 无法建立。"
        ww7 = "系统错误 : 检查码 3 没有回应。"
        ww8 = "系统错误 : 检查码 3 没有回应。"

        w10 = "(1). 组完整屏之后进入 Windows 的[显示设置]点选欲设定的分辨率."
        w11 = "(2). 如果找不到欲设定的分辨率请重启系统."
        w12 = "(3). 重启系统后进入 AMD CCC 的< Radeon其他设定 >-< 自定义Eyefinity桌面分辨率 >"
        w12a = "       自定义分辨率>点选欲设定的分辨率 **** x ****."
        w13 = "       【注】详细设定可以参考书明文件"

        TabPage1.Text = "分辨率设置"
        TabPage3.Text = "VHDCI 接线顺序图"
        lb_reso1.Text = "HD7750 9xHDMI/DVI输出显示卡有3个VHDCI接口，每个 VHDCI 接口可经由 VHDCI 转接线支持3个DVI或HDMI接头。"
        lb_reso2.Text = "VHDCI 接口分辨率设定"
        rb_3.Text = "3,840 x 800 分辨率"
        rb_4.Text = "3,840 x 720 分辨率"
        rb_5.Text = "3,072 x 768 分辨率"
        lb_1.Text = "删除新增的分辨率"
        btn_del.Text = "删  除"
        btn_ccc.Text = "进阶设定"
        lb_gpu2.Text = "萤幕编号"
        lb_confg.Text = "组合型态"
        btn_recog.Text = "萤幕识别"
        lb_2.Text = "依据""萤幕识别""显示将萤幕编号拉放到右边区块内。"
        lb_con1.Text = "VHDCI 转接线的输出接头上有标示编号 1, 2, 3"
    End Sub

    ''' <summary>
    ''' Sets the three model labels and the connection note. Chinese_PCIDV writes the same four
    ''' labels, so whichever routine runs last decides the text.
    ''' </summary>
    Sub Chinese_SPK()
        lb_model1.Text = "FabrikamHD7750 9D/H 九屏显卡"
        lb_model2.Text = "FabrikamHD7750 9D/H 九屏显卡"
        lb_model3.Text = "FabrikamHD7750 9D/H 九屏显卡"
        lb_con2.Text = "【注】HD7750 9D/H单接显示器请先接B口，设置拼接模式需要9个屏幕同时接满。"
    End Sub

    Sub Chinese_PCIDV()
        lb_model1.Text = "VHDCI 7759D"
        lb_model2.Text = "VHDCI 7759D"
        lb_model3.Text = "VHDCI 7759D"
        lb_con2.Text = "【注】7759D单接显示器请先接B口，设置拼接模式需要9个屏幕同时接满。"
    End Sub
#End Region


End Class
