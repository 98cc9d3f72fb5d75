Imports _775_G9

''' <summary>002_775G9: Form1, its jobs and the rules they rest on.</summary>
<Collection("forms")>
Public Class Form1Tests
    Private Shared Function Start(ParamArray card() As String) As Form1
        WriteCard(If(card.Length = 0, DefaultDisplays, card))
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub Start_is_in_Chinese_with_the_wiring_picture()
        Using f = Start()
            Assert.Equal("VHDCI 7759D   九屏三行三列", f.lb1.Text)
            Assert.True(f.SimpleToolStripMenuItem.Checked)
            Assert.False(f.EnglishToolStripMenuItem.Checked)
            Assert.NotNull(f.PictureBox1.Image)
        End Using
    End Sub

    <Fact>
    Public Sub The_3840x3072_wall_sizes_the_outputs_and_groups_them()
        Using f = Start()
            f.cbb1.SelectedItem = "3,840 x 3,072"
            f.bt1.PerformClick()
            Assert.All(CardLines("display", False), Sub(l) Assert.Contains(" 3840 1024 ", l))
            Assert.Equal({"group 0 3 1 8,0,4"}, CardLines("group", False))
        End Using
    End Sub

    <Fact>
    Public Sub The_3840x2160_wall_adds_the_timings_first_unless_three_are_listed()
        Using f = Start()
            f.cbb1.SelectedItem = "3,840 x 2,160"
            Assert.Equal({"Confirmation Message"}, Closing(AddressOf f.bt1.PerformClick))
            Assert.Equal({"timing 0 8 8 0 60 3840 720", "timing 0 0 8 0 60 3840 720", "timing 0 4 8 0 60 3840 720"},
                         CardLines("timing", False).Select(Function(l) l.Substring(0, 26)))
            Assert.Equal({"group 0 3 1 8,0,4"}, CardLines("group", False))
            Assert.False(File.Exists("cursev.txt"))
        End Using
        Dim listed() As String = {"timing 0 8 8 0 60 3840 800 4108 4240 3840 3912 128 831 800 803 6 21141 0 0 0 0",
            "timing 0 0 8 0 60 3840 800 4108 4240 3840 3912 128 831 800 803 6 21141 0 0 0 0",
            "timing 0 4 8 0 60 3840 800 4108 4240 3840 3912 128 831 800 803 6 21141 0 0 0 0"}
        Using f = Start(DefaultDisplays.Concat(listed).ToArray())
            f.cbb1.SelectedItem = "3,840 x 2,160"
            Closing(AddressOf f.bt1.PerformClick)
            Assert.Equal(listed, CardLines("timing", False))
            Assert.Equal({"group 0 3 1 8,0,4"}, CardLines("group", False))
        End Using
    End Sub

    <Fact>
    Public Sub The_wall_is_refused_unless_three_outputs_are_reported()
        Using f = Start(DefaultDisplays(0), DefaultDisplays(1))
            Assert.Equal({"确认讯息"}, Closing(AddressOf f.bt1.PerformClick))
            Assert.Empty(CardLines("group", False))
            Assert.All(CardLines("display", False), Sub(l) Assert.Contains(" 1280 800 ", l))
        End Using
    End Sub

    <Fact>
    Public Sub Disable_removes_the_group()
        Using f = Start(DefaultDisplays.Concat({"group 0 3 1 8,0,4"}).ToArray())
            f.bt2.PerformClick()
            Assert.Empty(CardLines("group", False))
        End Using
    End Sub

    <Fact>
    Public Sub Clicking_the_picture_opens_it_enlarged()
        Using f = Start()
            Dim shown As Drawing.Image = Nothing
            Dim size As Drawing.Size
            Dim captions = Closing(Sub() Raise(f.PictureBox1, "OnClick", EventArgs.Empty),
                                   Sub(d)
                                       shown = CType(d, form_pic).PictureBox1.Image
                                       size = CType(d, form_pic).PictureBox1.Size
                                   End Sub)
            Assert.Single(captions)
            Assert.Same(f.PictureBox1.Image, shown)
            Assert.True(size.Width > f.PictureBox1.Width AndAlso size.Height > f.PictureBox1.Height)
        End Using
    End Sub

    <Fact>
    Public Sub The_language_items_switch_the_texts_and_the_picture()
        Using f = Start()
            Dim chinese As Drawing.Image = f.PictureBox1.Image
            f.EnglishToolStripMenuItem.PerformClick()
            Assert.Equal("VHDCI 7759D 9x Displays", f.lb1.Text)
            Assert.True(f.EnglishToolStripMenuItem.Checked)
            Assert.False(f.SimpleToolStripMenuItem.Checked)
            Assert.NotSame(chinese, f.PictureBox1.Image)
            f.SimpleToolStripMenuItem.PerformClick()
            Assert.Equal("VHDCI 7759D   九屏三行三列", f.lb1.Text)
            Assert.False(f.EnglishToolStripMenuItem.Checked)
        End Using
    End Sub
End Class
