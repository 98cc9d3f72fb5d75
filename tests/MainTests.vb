' 001_RX580L9: the jobs of Main and the rules they rest on.
<Collection("forms")>
Public Class MainTests
    <Fact>
    Public Sub Start_names_the_screens_and_offers_the_layouts_for_their_count()
        Using f = Started(Three)
            Assert.Equal({"Screen 1", "Screen 2", "Screen 3"}, f.lb_screenlist.Items.Cast(Of String)())
            ' Three screens offer both two-screen and both three-screen layouts, and the last one,
            ' 3 x 1, is selected.
            Assert.Equal({"1 x 2", "2 x 1", "1 x 3", "3 x 1"}, f.Comb_1.Items.Cast(Of String)())
            Assert.Equal("3 x 1", f.Comb_1.Text)
        End Using
        Using f = Started(Three.Take(2).ToArray())
            Assert.Equal({"1 x 2", "2 x 1"}, f.Comb_1.Items.Cast(Of String)())
            Assert.Equal("2 x 1", f.Comb_1.Text)
        End Using
        Using f = Started(Three.Take(1).ToArray())
            ' A single screen offers only the w1 entry, and the first block is hidden.
            Assert.Equal({f.w1}, f.Comb_1.Items.Cast(Of String)())
            Assert.False(f.LabBlock1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Reading_the_card_drops_a_display_not_in_use_and_keeps_the_rest_in_order()
        ' The middle record's last field, in use, is 0, so only displays 8 and 4 remain, still in
        ' file order.
        Using f = Started({Three(0), "display 0 0 1280 800 1280 0 0", Three(2)})
            Assert.Equal(2, f.AMDScreen_Len)
            Assert.Equal({8, 4}, f.AMD_Disindex.Take(2))
        End Using
    End Sub

    <Fact>
    Public Sub Arranging_puts_the_card_records_in_screen_order()
        ' Each screen takes the card record at its x: screen x 1280 matches record 2 (12), x 0
        ' matches record 0 (10) and x 2560 matches record 1 (11), giving {12, 10, 11}.
        Dim f As New Main With {.AMDScreen_Len = 3, .Screen_Xpos = {1280, 0, 2560}, .AMD_Xpos = {0, 2560, 1280}, .AMD_Disindex = {10, 11, 12}}
        f.GetArrange()
        Assert.Equal({12, 10, 11}, f.AMD_Disindex)
    End Sub

    <Fact>
    Public Sub Add_resolution_stores_the_chosen_mode_for_every_display()
        Using f = Started(Three, 0)
            f.rb_4.Checked = True
            f.btn_create.PerformClick()
            Assert.Equal({8, 0, 4}.Select(Function(d) "timing 0 " & d & " 8 0 60 3840 720"), CardLines("timing").Select(Function(l) l.Substring(0, 26)))
        End Using
    End Sub

    <Fact>
    Public Sub Delete_resolutions_removes_the_added_timings()
        Using f = Started(Three.Concat(Timings800).ToArray(), 0)
            f.btn_del.PerformClick()
            Assert.Empty(CardLines("timing"))
        End Using
    End Sub

    <Fact>
    Public Sub Identify_shows_each_number_at_its_screen_corner_then_closes_them()
        Using f = Started(Three)
            f.btn_recog.PerformClick()
            For i = 0 To 2
                ' Each numbered form, Screen1 to Screen3, stands at the position of its screen.
                Assert.Equal(New Drawing.Point(f.Screen_Xpos(i), f.Screen_Ypos(i)), Application.OpenForms("Screen" & (i + 1)).Location)
            Next
            ' The numbered forms close on their own; the loop waits up to 7 seconds until only
            ' Main is open.
            Pump(Function() Application.OpenForms.Count = 1, 7)
            Assert.Equal(1, Application.OpenForms.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Changing_the_layout_returns_every_name_and_lays_out_its_blocks()
        Using f = Started(Three)
            ' This imitates a drag: the name goes into the block and leaves the list.
            Drop(f.LabBlock1, "Screen 1")
            f.lb_screenlist.Items.Remove("Screen 1")
            f.Comb_1.SelectedItem = "1 x 3"
            Assert.Equal("", f.LabBlock1.Text)
            Assert.Equal(3, f.lb_screenlist.Items.Count)
            Assert.Equal(New Drawing.Point(2, 184), f.LabBlock3.Location)
            Assert.False(f.LabBlock4.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Grouping_refuses_while_a_block_is_empty()
        Using f = Started(Three)
            Drop(f.LabBlock1, "Screen 1")
            Assert.Equal({f.w3}, Closing(AddressOf f.btn_EFinity.PerformClick))
            Assert.Empty(CardLines("group"))
        End Using
    End Sub

    <Fact>
    Public Sub Grouping_hands_the_tool_the_displays_in_block_order()
        ' The job ends the program with End, so it runs in a process of its own (Child.vb).
        EndsInItsOwnProcess()
        ' The child dropped Screen 3, 1 and 2; ordered by x, the screens are displays 8, 0 and 4,
        ' so the members are 4, 8, 0 in one row of three columns.
        Pump(Function() CardLines("group").Any(), 20)
        Assert.Equal({"group 0 1 3 4,8,0"}, CardLines("group"))
    End Sub

    <Fact>
    Public Sub Advanced_settings_is_hidden_without_the_control_centre()
        Using f = Started(Three)
            Assert.True(f.btn_recog.Visible)
            Assert.False(f.btn_ccc.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Watching_rescans_only_when_the_screens_change()
        Using f = Started(Three)
            ' Changing the card alone does not make the list rescan within 3 seconds; the rescan
            ' comes only after the screen width that the form holds differs.
            WriteCard(Three(0))
            Pump(Function() False, 3)
            Assert.Equal(3, f.lb_screenlist.Items.Count)
            f.Screen_Width(0) = 1
            Pump(Function() f.lb_screenlist.Items.Count = 1, 5)
            Assert.Equal(1, f.lb_screenlist.Items.Count)
        End Using
        ' More than three displays end the program, as at start (Child.vb).
        EndsInItsOwnProcess("four")
    End Sub

    <Fact>
    Public Sub Identify_forms_size_the_numbers_to_the_smaller_of_column_width_and_height()
        ' At 1280 x 720, each of the three forms sizes lb_3 to 200 points.
        For Each f As Form In {New ScreenA With {.Screen_W = 1280, .Screen_H = 720}, New ScreenB With {.Screen_W = 1280, .Screen_H = 720}, New ScreenC With {.Screen_W = 1280, .Screen_H = 720}}
            f.Show()
            Assert.Equal(200.0F, f.Controls("lb_3").Font.Size)
            f.Dispose()
        Next
    End Sub
End Class
