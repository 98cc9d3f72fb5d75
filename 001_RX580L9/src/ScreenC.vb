''' <summary>
''' Covers a given screen area with the form and splits its width into thirds. One large bold label
''' is centred in each third, with 200 or 320 points chosen from the smaller of column width and
''' height.
''' </summary>
Public Class ScreenC
    ''' <summary>
    ''' These are read only in the Load handler, so set them before the form is shown.
    ''' </summary>
    Public Screen_W As Integer
    Public Screen_H As Integer
    Public Screen_X As Integer
    Public Screen_Y As Integer

    Private Sub ScreenC_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '顯示器
        Me.Size = New Size(Screen_W, Screen_H)
        Me.Location = New Point(Screen_X, Screen_Y)

        ' The division result is rounded on assignment, for example 1366 / 3 becomes 455.
        Dim Ave As Integer : Ave = Screen_W / 3

        Dim MainH As Integer
        If Ave > Screen_H Then MainH = Screen_H Else MainH = Ave

        ' MainH is the smaller of the column width and the height: for 1920x1080 it is 640, so the
        ' fonts use 200 points.
        If MainH < 800 Then
            lb_3.Font = New System.Drawing.Font("Microsoft YaHei", 200.0!, System.Drawing.FontStyle.Bold)
            lb_2.Font = New System.Drawing.Font("Microsoft YaHei", 200.0!, System.Drawing.FontStyle.Bold)
            lb_1.Font = New System.Drawing.Font("Microsoft YaHei", 200.0!, System.Drawing.FontStyle.Bold)
        Else
            lb_3.Font = New System.Drawing.Font("Microsoft YaHei", 320.0!, System.Drawing.FontStyle.Bold)
            lb_2.Font = New System.Drawing.Font("Microsoft YaHei", 320.0!, System.Drawing.FontStyle.Bold)
            lb_1.Font = New System.Drawing.Font("Microsoft YaHei", 320.0!, System.Drawing.FontStyle.Bold)
        End If

        ' lb_3 is measured after its font is set, and its size positions every label.
        Dim Lab_W As Integer = lb_3.Width
        Dim Lab_H As Integer = lb_3.Height
        lb_3.Location = New Point(CInt(Ave / 2 - Lab_W / 2), CInt(Screen_H / 2 - Lab_H / 2))
        ' Adding one Ave per label moves it a column right: centres are 320, 960 and 1600 when Ave
        ' is 640.
        lb_2.Location = New Point(CInt(Ave / 2 - Lab_W / 2 + Ave), CInt(Screen_H / 2 - Lab_H / 2))
        lb_1.Location = New Point(CInt(Ave / 2 - Lab_W / 2 + Ave + Ave), CInt(Screen_H / 2 - Lab_H / 2))

    End Sub
End Class
