''' <summary>
''' Shows the files of a chosen folder one by one in a zoomed picture box; choosing a folder fills
''' the list and starts the timer, and each tick loads the current file and advances the index,
''' wrapping to the first.
''' </summary>
Public Class Form1
    Dim Файлы() As String
    Dim Номер As Integer = 0
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MinimizeBox = False
        MaximizeBox = False
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        ComboBox1.SelectedItem = "800"
        Text = "Показ слайдов"
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' An empty folder, or an index left past the end of a smaller new list, takes the Else
        ' branch, so Mod never divides by zero.
        If Номер < Файлы.Length Then
            Try
                Dim Прежняя = PictureBox1.Image
                PictureBox1.Image = Image.FromFile(Файлы(Номер))
                ' The old image is disposed only after the new one replaces it, so the box never
                ' holds a disposed image.
                If Прежняя IsNot Nothing Then Прежняя.Dispose()
            Catch ex As Exception

            End Try
            ' Advancing after a failed load skips files that are not pictures.
            Номер = (Номер + 1) Mod Файлы.Length
        Else
            Номер = 0
        End If
    End Sub
    Private Sub ItemPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemPath.Click
        Select Case FolderBrowserDialog1.ShowDialog

            Case DialogResult.Cancel
                Return
        End Select
        Файлы = System.IO.Directory.GetFiles(FolderBrowserDialog1.SelectedPath)
        ' The item is text such as "800", taken as milliseconds.
        Timer1.Interval = ComboBox1.SelectedItem
        ' Started only after the file list is filled, because each tick reads it.
        Timer1.Start()
    End Sub
End Class
