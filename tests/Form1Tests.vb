''' <summary>
''' These xUnit tests drive a real Form1 through its own controls. Each test fills a temporary
''' folder with one-pixel-high PNGs whose widths tell them apart and answers the folder dialog by
''' pressing a button on it. It then fires Timer1 by hand and reads the width of the picture on
''' show. Tick returns 0 while no image is set.
''' </summary>
Public Class Form1Tests
    Private Shared ReadOnly Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    ''' <summary>
    ''' Each width w becomes a w×1 PNG named w.png in a new GUID-named temp folder, so NewFolder(2,
    ''' 3) gives 2.png and 3.png, and a shown width of 3 means 3.png.
    ''' </summary>
    Private Shared Function NewFolder(ParamArray widths() As Integer) As String
        Dim path = System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        Directory.CreateDirectory(path)
        For Each w In widths
            Using b As New Bitmap(w, 1)
                b.Save(System.IO.Path.Combine(path, w & ".png"), Imaging.ImageFormat.Png)
            End Using
        Next
        Return path
    End Function

    ''' <summary>
    ''' Searches nested controls depth-first, clicks only the first Button whose text matches and
    ''' stops; returns False if none matches.
    ''' </summary>
    Private Shared Function Press(c As Control, text As String) As Boolean
        For Each child As Control In c.Controls
            If TypeOf child Is Button AndAlso child.Text = text Then
                CType(child, Button).PerformClick()
                Return True
            End If
            If Press(child, text) Then Return True
        Next
        Return False
    End Function

    ' Presses "Выбрать папку" and answers the folder dialog with the given button.
    Private Shared Sub ChooseFolder(f As Form1, path As String, button As String)
        f.FolderBrowserDialog1.SelectedPath = path
        ' Pressing ItemPath does not return until the dialog closes, so the answer is set up first
        ' on a timer that keeps checking every 300 ms for another open form with the wanted
        ' button.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms
                                   If d IsNot f AndAlso Press(d, button) Then t.Stop() : Return
                               Next
                           End Sub
        t.Start()
        f.ItemPath.PerformClick()
        t.Dispose()
    End Sub

    Private Shared Function Tick(f As Form1) As Integer
        ' OnTick is protected, so reflection raises the Tick event at once instead of waiting out
        ' the interval.
        GetType(Timer).GetMethod("OnTick", Hidden).Invoke(f.Timer1, {EventArgs.Empty})
        Return If(f.PictureBox1.Image Is Nothing, 0, f.PictureBox1.Image.Width)
    End Function

    <Fact>
    Public Sub StartOpensTheMainWindow()
        Dim app As New Global.WindowsApplication1.My.MyApplication
        ' Runs the startup hook and then reads the non-public MainForm property, checking the
        ' window the application would start with without calling Application.Run.
        app.GetType().GetMethod("OnCreateMainForm", Hidden).Invoke(app, Nothing)
        Using f As Form1 = app.GetType().GetProperty("MainForm", Hidden).GetValue(app)
            f.Show()
            Assert.Equal("Показ слайдов", f.Text)
            Assert.Equal("800", f.ComboBox1.SelectedItem)
            Assert.Equal(PictureBoxSizeMode.Zoom, f.PictureBox1.SizeMode)
            Assert.False(f.MinimizeBox Or f.MaximizeBox)
            Assert.Equal(FormBorderStyle.FixedSingle, f.FormBorderStyle)
        End Using
    End Sub

    <Fact>
    Public Sub FolderOkRunsTheShowAtThePickedInterval()
        Using f As New Form1
            f.Show()
            f.ComboBox1.SelectedItem = "1500"
            ChooseFolder(f, NewFolder(7), "OK")
            Assert.True(f.Timer1.Enabled)
            Assert.Equal(1500, f.Timer1.Interval)
            ' 7 is the width of the only picture, so the first tick must show it.
            Assert.Equal(7, Tick(f))
        End Using
    End Sub

    <Fact>
    Public Sub FolderCancelStartsNothing()
        Using f As New Form1
            f.Show()
            ChooseFolder(f, NewFolder(7), "Cancel")
            Assert.False(f.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SlideShowPassesOverFilesThatAreNotPictures()
        Using f As New Form1
            f.Show()
            Dim path = NewFolder(2, 3)
            File.WriteAllText(System.IO.Path.Combine(path, "notes.txt"), "не картинка")
            ChooseFolder(f, path, "OK")
            Dim shown As New List(Of Integer)
            ' Two pictures and one text file; only ticks 5 to 8 are checked, so skipping the text
            ' file may cost some ticks, but both widths must then keep coming back.
            For i = 1 To 8
                shown.Add(Tick(f))
            Next
            Assert.Contains(2, shown.Skip(4))
            Assert.Contains(3, shown.Skip(4))
        End Using
    End Sub

    <Fact>
    Public Sub SlideShowStartsAgainRightAfterTheLastPicture()
        Using f As New Form1
            f.Show()
            ChooseFolder(f, NewFolder(2, 3), "OK")
            ' The first image object is kept before the second tick replaces it.
            Dim first = Tick(f), shown = f.PictureBox1.Image, second = Tick(f)
            ' Ticks three and four must repeat the first two, so the show wraps straight back
            ' after the last picture.
            Assert.Equal({first, second, first, second}, {first, second, Tick(f), Tick(f)})
            Assert.NotEqual(first, second)
            ' The picture that was replaced is released.
            Assert.Throws(Of ArgumentException)(Function() shown.Width)
        End Using
    End Sub
End Class
