' 002_775G9: the jobs of Form1 and the rule they rest on.
<Collection("forms")>
Public Class Form1Tests
    ''' <summary>
    ''' Every test begins here: WriteCard replaces both card files and moves the current folder to
    ''' the test folder, so the form reads the card that the test chose and CardLines(kind, False)
    ''' later reads what the form wrote back to card.txt there.
    ''' </summary>
    Private Shared Function Start(card() As String, Optional size As String = "3,840 x 3,072") As Form1
        WriteCard(card)
        Dim f As New Form1()
        f.Show()
        f.cbb1.SelectedItem = size
        Return f
    End Function

    <Fact>
    Public Sub Start_is_in_Chinese_with_the_wiring_picture()
        Using f = Start(Three)
            Assert.Equal("VHDCI 7759D   九屏三行三列", f.lb1.Text)
            Assert.False(f.EnglishToolStripMenuItem.Checked)
            Assert.NotNull(f.PictureBox1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub The_3840x3072_wall_sizes_the_outputs_and_groups_them()
        Using f = Start(Three)
            f.bt1.PerformClick()
            ' A 3,072 high wall over three rows gives each output 3,072 / 3 = 1,024 lines, so
            ' every display record now holds width 3840 and height 1024.
            Assert.All(CardLines("display", False), Sub(l) Assert.Contains(" 3840 1024 ", l))
            ' Adapter 0, three rows, one column, with the members in the order 8, 0, 4 that the
            ' card file lists.
            Assert.Equal({"group 0 3 1 8,0,4"}, CardLines("group", False))
        End Using
    End Sub

    <Fact>
    Public Sub The_3840x2160_wall_adds_the_timings_first_unless_three_are_listed()
        Using f = Start(Three, "3,840 x 2,160")
            ' Exactly one dialog opens and closes during the click, and it has the English
            ' caption.
            Assert.Equal({"Confirmation Message"}, Closing(AddressOf f.bt1.PerformClick))
            ' The first 26 characters hold adapter, display, TimingStandard 8, PossibleStandard 0,
            ' RefreshRate 60 and the size; 2,160 / 3 = 720 lines per output.
            Assert.Equal({8, 0, 4}.Select(Function(d) "timing 0 " & d & " 8 0 60 3840 720"), CardLines("timing", False).Select(Function(l) l.Substring(0, 26)))
            Assert.Equal({"group 0 3 1 8,0,4"}, CardLines("group", False))
        End Using
        Using f = Start(Three.Concat(Timings800).ToArray(), "3,840 x 2,160")
            Closing(AddressOf f.bt1.PerformClick)
            ' With the three 3840 x 800 timings already listed, the click adds and removes none,
            ' so the timing lines stay exactly as written.
            Assert.Equal(Timings800, CardLines("timing", False))
        End Using
    End Sub

    <Fact>
    Public Sub The_wall_is_refused_unless_three_outputs_are_reported()
        Using f = Start(Three.Take(2).ToArray())
            ' The caption is Chinese because the form starts in Chinese; with only two outputs no
            ' group reaches the card.
            Assert.Equal({"确认讯息"}, Closing(AddressOf f.bt1.PerformClick))
            Assert.Empty(CardLines("group", False))
        End Using
    End Sub

    <Fact>
    Public Sub Disable_removes_the_group()
        Using f = Start(Three.Concat({"group 0 3 1 8,0,4"}).ToArray())
            f.bt2.PerformClick()
            Assert.Empty(CardLines("group", False))
        End Using
    End Sub

    <Fact>
    Public Sub Clicking_the_picture_opens_it_enlarged()
        Using f = Start(Three)
            Dim shown As PictureBox = Nothing
            ' The look action keeps the enlarged form's PictureBox before Closing closes the
            ' dialog, so its image and width can still be checked afterwards.
            Closing(Sub() Raise(f.PictureBox1, "OnClick", EventArgs.Empty), Sub(d) shown = CType(d, form_pic).PictureBox1)
            ' form_pic takes the very Image object that Form1 shows when it loads.
            Assert.Same(f.PictureBox1.Image, shown.Image)
            Assert.True(shown.Width > f.PictureBox1.Width)
        End Using
    End Sub

    <Fact>
    Public Sub The_language_items_switch_the_texts_and_the_picture()
        Using f = Start(Three)
            Dim chinese As Drawing.Image = f.PictureBox1.Image
            f.EnglishToolStripMenuItem.PerformClick()
            Assert.Equal("VHDCI 7759D 9x Displays", f.lb1.Text)
            ' English swaps in another Image object, not merely other text.
            Assert.NotSame(chinese, f.PictureBox1.Image)
            f.SimpleToolStripMenuItem.PerformClick()
            Assert.Equal("VHDCI 7759D   九屏三行三列", f.lb1.Text)
            Assert.False(f.EnglishToolStripMenuItem.Checked)
        End Using
    End Sub
End Class
