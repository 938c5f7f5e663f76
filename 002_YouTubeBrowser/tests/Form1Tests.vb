Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports AxProjet1
Imports YouTubeBrowser

Public Class Form1Tests

    'The Thumbnails In TabIndex Order: Index i Holds Result i
    Private Shared Function Thumbnails(ByVal Form As Form1) As AxUserControl1()
        Return Form.Controls.OfType(Of AxUserControl1)().OrderBy(Function(t) t.TabIndex).ToArray()
    End Function

    'Raises A Control's Event The Way Windows Forms Does (OnClick, OnMouseMove ...)
    Private Shared Sub Raise(ByVal Ctl As Control, ByVal Method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl, New Object() {e})
    End Sub

    <Fact>
    Public Sub StartMakesTempAndHostsTwentyThumbnailsWithoutTitles()
        Dim Temp As String = Path.Combine(Application.StartupPath, "Temp")
        If Directory.Exists(Temp) Then Directory.Delete(Temp, True)
        Using Form As New Form1
            Form.Show()
            Assert.True(Directory.Exists(Temp))
            Dim Thumbs() As AxUserControl1 = Thumbnails(Form)
            Assert.Equal(Enumerable.Range(1, 20), Thumbs.Select(Function(t) t.TabIndex))
            Assert.All(Thumbs, Sub(t) Assert.Equal("", t.get_Title()))
        End Using
    End Sub

    <Fact>
    Public Sub MouseInColoursOneThumbnailAndMovingOverTheFormUncoloursAll()
        Using Form As New Form1
            Form.Show()
            Dim Thumbs() As AxUserControl1 = Thumbnails(Form)
            Thumbs(3).MouseIn()
            Thumbs(7).MouseIn()
            Dim Coloured = Thumbs.Where(Function(t) t.Controls(0).BackColor = Stubs.UserControl1.Highlight)
            Assert.Equal(New AxUserControl1() {Thumbs(3), Thumbs(7)}, Coloured.ToArray())
            Raise(Form, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
            Assert.Empty(Coloured.ToArray())
        End Using
    End Sub
End Class
