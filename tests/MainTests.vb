Imports RX580L9

''' <summary>001_RX580L9: the main form Main, its jobs and the rules they rest on.</summary>
<Collection("forms")>
Public Class MainTests
    Private Shared ReadOnly Timing800() As String = {"timing 0 8 8 0 60 3840 800 4108 4240 3840 3912 128 831 800 803 6 21141 0 0 0 0",
        "timing 0 0 8 0 60 3840 800 4108 4240 3840 3912 128 831 800 803 6 21141 0 0 0 0",
        "timing 0 4 8 0 60 3840 800 4108 4240 3840 3912 128 831 800 803 6 21141 0 0 0 0"}

    Private Shared Function Start(ParamArray card() As String) As Main
        WriteCard(If(card.Length = 0, DefaultDisplays, card))
        Return Started(New Main())
    End Function

    <Fact>
    Public Sub Start_names_the_screens_and_offers_the_layouts()
        Using f = Start()
            Assert.Equal({"Screen 1", "Screen 2", "Screen 3"}, f.lb_screenlist.Items.Cast(Of String)())
            Assert.Equal({"1 x 2", "2 x 1", "1 x 3", "3 x 1"}, f.Comb_1.Items.Cast(Of String)())
            Assert.Equal("3 x 1", f.Comb_1.Text)
            Assert.Equal(New Drawing.Point(324, 2), f.LabBlock3.Location)
        End Using
    End Sub

    <Fact>
    Public Sub Start_offers_two_layouts_for_two_screens_and_none_for_one()
        Using f = Start(DefaultDisplays(0), DefaultDisplays(1))
            Assert.Equal({"1 x 2", "2 x 1"}, f.Comb_1.Items.Cast(Of String)())
            Assert.Equal("2 x 1", f.Comb_1.Text)
        End Using
        Using f = Start(DefaultDisplays(0))
            Assert.Equal({f.w1}, f.Comb_1.Items.Cast(Of String)())
            Assert.False(f.LabBlock1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Reading_the_card_drops_a_display_not_in_use_and_keeps_the_rest_in_order()
        Using f = Start(DefaultDisplays(0), "display 0 0 1280 800 1280 0 0", DefaultDisplays(2))
            Assert.Equal(2, f.AMDScreen_Len)
            Assert.Equal({8, 4}, f.AMD_Disindex.Take(2))
            Assert.Equal({0, 2560}, f.AMD_Xpos.Take(2))
        End Using
    End Sub

    <Fact>
    Public Sub Arranging_puts_the_card_records_in_screen_order()
        Dim f As New Main()
        f.AMDScreen_Len = 3
        f.Screen_Xpos = {1280, 0, 2560, 3, 3, 3}
        f.AMD_Xpos = {0, 2560, 1280, 3, 3, 3}
        f.AMD_Disindex = {10, 11, 12, 55, 55, 55}
        f.GetArrange()
        Assert.Equal({1280, 0, 2560}, f.AMD_Xpos.Take(3))
        Assert.Equal({12, 10, 11}, f.AMD_Disindex.Take(3))
    End Sub

    <Fact>
    Public Sub Add_resolution_stores_the_chosen_mode_for_every_display()
        Using f = Start()
            f.TabControl1.SelectedTab = f.TabPage1
            f.rb_4.Checked = True
            f.btn_create.PerformClick()
            Assert.Equal({"timing 0 8 8 0 60 3840 720", "timing 0 0 8 0 60 3840 720", "timing 0 4 8 0 60 3840 720"},
                         CardLines("timing").Select(Function(l) l.Substring(0, 26)))
            Assert.False(File.Exists(Path.Combine(Folder, "binrc", "resfile.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub Delete_resolutions_removes_the_added_timings()
        Using f = Start(DefaultDisplays.Concat(Timing800).ToArray())
            f.TabControl1.SelectedTab = f.TabPage1
            f.btn_del.PerformClick()
            Assert.Empty(CardLines("timing"))
            Assert.False(File.Exists(Path.Combine(Folder, "binrc", "OverDel_file.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub Identify_shows_each_number_at_its_screen_corner_then_closes_them()
        Using f = Start()
            f.btn_recog.PerformClick()
            For i = 0 To 2
                Assert.Equal(New Drawing.Point(f.Screen_Xpos(i), f.Screen_Ypos(i)), Application.OpenForms("Screen" & (i + 1)).Location)
            Next
            Pump(Function() Application.OpenForms("Screen1") Is Nothing, 7)
            Assert.Null(Application.OpenForms("Screen3"))
        End Using
    End Sub

    <Fact>
    Public Sub A_block_takes_a_dropped_name_only_while_empty_and_the_list_takes_it_back()
        Using f = Start()
            Dim e As DragEventArgs = Drag("Screen 2")
            Raise(f.LabBlock1, "OnDragEnter", e)
            Assert.Equal(DragDropEffects.All, e.Effect)
            Raise(f.LabBlock1, "OnDragDrop", e)
            Assert.Equal("Screen 2", f.LabBlock1.Text)
            e = Drag("Screen 1")
            Raise(f.LabBlock1, "OnDragEnter", e)
            Assert.Equal(DragDropEffects.None, e.Effect)
            Raise(f.lb_screenlist, "OnDragEnter", e)
            Assert.Equal(DragDropEffects.All, e.Effect)
            Raise(f.lb_screenlist, "OnDragDrop", Drag("Screen 4"))
            Assert.Contains("Screen 4", f.lb_screenlist.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub Changing_the_layout_returns_every_name_and_lays_out_its_blocks()
        Using f = Start()
            Raise(f.LabBlock1, "OnDragDrop", Drag("Screen 1"))
            f.lb_screenlist.Items.Remove("Screen 1")
            f.Comb_1.SelectedItem = "1 x 3"
            Assert.Equal("", f.LabBlock1.Text)
            Assert.Equal({"Screen 1", "Screen 2", "Screen 3"}, f.lb_screenlist.Items.Cast(Of String)())
            Assert.Equal(New Drawing.Point(2, 184), f.LabBlock3.Location)
            Assert.False(f.LabBlock4.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Grouping_refuses_while_a_block_is_empty()
        Using f = Start()
            Raise(f.LabBlock1, "OnDragDrop", Drag("Screen 1"))
            Assert.Equal({f.w3}, Closing(AddressOf f.btn_EFinity.PerformClick))
            Assert.Empty(CardLines("group"))
        End Using
    End Sub

    <Fact>
    Public Sub Grouping_hands_the_tool_the_displays_in_block_order()
        WriteCard(DefaultDisplays)
        ' The job ends the program with End, so it runs in a process of its own (Child.vb).
        Using p = Process.Start(Path.Combine(Folder, "Tests.exe"), "group")
            Assert.True(p.WaitForExit(60000))
            Assert.Equal(0, p.ExitCode)
        End Using
        Pump(Function() CardLines("group").Any(), 20)
        Assert.Equal({"group 0 1 3 4,8,0"}, CardLines("group"))
    End Sub

    <Fact>
    Public Sub Advanced_settings_is_hidden_without_the_control_centre()
        Using f = Start()
            Assert.True(f.btn_recog.Visible)
            Assert.False(f.btn_ccc.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Watching_rescans_only_when_the_screens_change()
        Using f = Start()
            WriteCard(DefaultDisplays(0), DefaultDisplays(1))
            Pump(Function() False, 3)
            Assert.Equal(3, f.lb_screenlist.Items.Count)
            f.Screen_Width(0) = 1
            Pump(Function() f.lb_screenlist.Items.Count = 2, 5)
            Assert.Equal(2, f.lb_screenlist.Items.Count)
        End Using
    End Sub
End Class
