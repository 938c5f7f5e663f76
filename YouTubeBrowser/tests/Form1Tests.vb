Imports System.IO
Imports System.Reflection
Imports AxProjet1
Imports YouTubeBrowser

''' <summary>
''' Drives Form1 the way a user would, through its named controls and raised events, and reaches its
''' private members by reflection; many tests load real pages and pictures, so they need the
''' network.
''' </summary>
Public Class Form1Tests

    'The Thumbnails In TabIndex Order: Index i Holds Result i
    Private Shared Function Thumbnails(ByVal Form As Form1) As AxUserControl1()
        ' The TabIndex values run from 1 to 20, so index 0 holds the thumbnail whose TabIndex is
        ' 1.
        Return Form.Controls.OfType(Of AxUserControl1)().OrderBy(Function(t) t.TabIndex).ToArray()
    End Function

    'Raises A Control's Event The Way Windows Forms Does (OnClick, OnMouseMove ...)
    Private Shared Sub Raise(ByVal Ctl As Control, ByVal Method As String, ByVal e As EventArgs)
        ' The On* methods are protected members of Control, so reflection calls them on the given
        ' control and its handlers run as for a real event; a misspelt name makes GetMethod return
        ' Nothing, and the Invoke then fails.
        GetType(Control).GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl, New Object() {e})
    End Sub

    'The Catalogue's Videos (Id, Title) Whose Title Holds The Word, In Result Order
    Private Shared Function Videos(ByVal Word As String) As String()()
        ' Each line splits at its first space only, so the title keeps its own spaces; the match
        ' is a whole, case-insensitive word, so "Funny Cat" matches "cat" and "Catalog" does not,
        ' and a line with no space makes Video(1) throw.
        Return File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "catalogue.txt")) _
            .Select(Function(Line) Line.Split(New Char() {" "c}, 2)) _
            .Where(Function(Video) Video(1).Split(" "c).Contains(Word, StringComparer.OrdinalIgnoreCase)).ToArray()
    End Function

    'Runs The Messages Until The Condition Holds
    Private Shared Sub WaitFor(ByVal Condition As Func(Of Boolean))
        ' A thirty-second limit, after which the assertion below fails the test.
        Dim Timeout As Date = Now.AddSeconds(30)
        Do Until Condition()
            Assert.True(Now < Timeout, "timed out")
            ' Pumping messages lets the form's handlers and its UI-thread work move on while the
            ' test waits; the short sleep keeps the loop from spinning.
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    'Waits For "Done" And For Every Titled Thumbnail's Picture
    Private Shared Sub WaitUntilLoaded(ByVal Form As Form1)
        ' A thumbnail passes only when its title and picture are both empty or both set, so a
        ' titled thumbnail still without its picture keeps the wait going.
        WaitFor(Function() Form.Controls("Label3").Text = "Done" AndAlso
                    Thumbnails(Form).All(Function(t) (t.get_Title() = "") = (t.get_Picture() = "")))
    End Sub

    'Thumbnail i Shows Video i's Title And Its Picture Saved In Temp; The Rest Are Empty
    Private Shared Sub AssertShows(ByVal Form As Form1, ByVal Expected As IEnumerable(Of String()))
        Dim Thumbs() As AxUserControl1 = Thumbnails(Form)
        ' Expected titles are padded with empty strings and cut to twenty, so three matches give
        ' three titles followed by seventeen empty ones.
        Assert.Equal(Expected.Select(Function(Video) Video(1)).Concat(Enumerable.Repeat("", 20)).Take(20), Thumbs.Select(Function(t) t.get_Title()))
        Using Client As New Net.WebClient
            For i As Integer = 0 To Expected.Count - 1
                Assert.StartsWith(Application.StartupPath & "\Temp\", Thumbs(i).get_Picture())
                ' The picture is fetched again from the site and compared byte for byte with the
                ' saved file.
                Assert.Equal(Client.DownloadData("http://www.youtube.com/vi/" & Expected(i)(0) & "/default.jpg"), File.ReadAllBytes(Thumbs(i).get_Picture()))
            Next i
        End Using
    End Sub

    Private Shared Sub Search(ByVal Form As Form1, ByVal Word As String)
        Form.Controls("TextBox1").Text = Word
        CType(Form.Controls("Button1"), Button).PerformClick()
        WaitUntilLoaded(Form)
    End Sub

    <Fact>
    Public Sub StartMakesTempAndHostsTwentyThumbnailsWithoutTitles()
        Dim Temp As String = Path.Combine(Application.StartupPath, "Temp")
        ' Deleting Temp first means its existence after Show can only come from the form.
        If Directory.Exists(Temp) Then Directory.Delete(Temp, True)
        Using Form As New Form1
            Form.Show()
            Assert.True(Directory.Exists(Temp))
            Dim Thumbs() As AxUserControl1 = Thumbnails(Form)
            ' TabIndex values 1 to 20 in order show that there are exactly twenty thumbnails.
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
            ' Coloured is a lazy query, so it is read again after the mouse move and reflects the
            ' colours at that moment.
            Dim Coloured = Thumbs.Where(Function(t) t.Controls(0).BackColor = Stubs.UserControl1.Highlight)
            Assert.Equal(New AxUserControl1() {Thumbs(3), Thumbs(7)}, Coloured.ToArray())
            ' The point (5, 5) is on the form itself rather than on a thumbnail.
            Raise(Form, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
            Assert.Empty(Coloured.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SearchByButtonThenByEnterShowsThePageOneMatchesInOrder()
        Using Form As New Form1
            Form.Show()
            Search(Form, "music")
            AssertShows(Form, Videos("music").Take(20))
            Form.Controls("TextBox1").Text = "cat"
            ' ChrW(Keys.Return) is character 13, the key press that starts the second search.
            Raise(Form.Controls("TextBox1"), "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
            WaitUntilLoaded(Form)
            ' The "cat" matches are not cut to twenty; the click test also relies on fewer than
            ' twenty of them, since it clicks the thumbnail after the last match.
            AssertShows(Form, Videos("cat"))
        End Using
    End Sub

    <Fact>
    Public Sub NextShowsTheRestOfTheMatchesAndPreviousReturnsButNotBeforePageOne()
        Using Form As New Form1
            Form.Show()
            Search(Form, "music")
            ' On page one, Previous starts no load, so the label reads "Done" straight away.
            Raise(Form.Controls("Label2"), "OnClick", EventArgs.Empty)
            Assert.Equal("Done", Form.Controls("Label3").Text)
            Raise(Form.Controls("Label1"), "OnClick", EventArgs.Empty)
            WaitUntilLoaded(Form)
            AssertShows(Form, Videos("music").Skip(20))
            Raise(Form.Controls("Label2"), "OnClick", EventArgs.Empty)
            WaitUntilLoaded(Form)
            AssertShows(Form, Videos("music").Take(20))
        End Using
    End Sub

    <Fact>
    Public Sub ClickOnAPictureOpensForm2PlayingThatResult()
        Using Form As New Form1
            Form.Show()
            Search(Form, "cat")
            'A Thumbnail Past The Results Opens Nothing
            Raise(Thumbnails(Form)(Videos("cat").Length).Controls(0).Controls(0), "OnClick", EventArgs.Empty)
            ' Controls(0).Controls(0) is the picture inside the thumbnail; index 2 is the third
            ' "cat" result.
            Raise(Thumbnails(Form)(2).Controls(0).Controls(0), "OnClick", EventArgs.Empty)
            ' Single also proves that the earlier click past the results opened no player.
            Using Player As Form2 = Application.OpenForms.OfType(Of Form2)().Single()
                Dim Flash = CType(Player.Controls("AxShockwaveFlash1"), AxShockwaveFlashObjects.AxShockwaveFlash)
                Assert.Equal(Videos("cat")(2)(1), Player.Text)
                Assert.Equal("http://www.youtube.com/v/" & Videos("cat")(2)(0), Flash.Movie)
                Assert.Equal("Playing " & Flash.Movie, Flash.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub MoreThanFortyWatchLinksFillTheTwentyLinksFromTheFirstOnes()
        Using Form As New Form1
            ' Twenty-one ids, each linked twice, make forty-two watch links, for example two
            ' copies of <a href="/watch?v=1"> for id 1.
            Form.PageContent = String.Concat(Enumerable.Range(1, 21).Select(Function(i) "<a href=""/watch?v=" & i & """><a href=""/watch?v=" & i & """>"))
            GetType(Form1).GetMethod("GetLinks", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, Nothing)
            Dim Links As String() = GetType(Form1).GetField("Links", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
            ' Each stored link keeps its leading quote, and the twenty kept are ids 1 to 20 in
            ' order, one per id.
            Assert.Equal(Enumerable.Range(1, 20).Select(Function(i) """/watch?v=" & i), Links)
        End Using
    End Sub

    <Fact>
    Public Sub APictureTheSiteCannotGiveLeavesItsThumbnailEmptyAndTheNextOneLoads()
        Using Form As New Form1
            Form.Show()
            Form.PageContent = "http://www.youtube.com/missing.jpg http://www.youtube.com/vi/" & Videos("cat")(0)(0) & "/default.jpg"
            ' Called directly on the two addresses, without any search.
            GetType(Form1).GetMethod("DownloadImagesFromHost", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, Nothing)
            Assert.Equal("", Thumbnails(Form)(0).get_Picture())
            ' The saved file is named after the thumbnail's position, so the second address
            ' becomes 1.jpg.
            Assert.EndsWith("\Temp\1.jpg", Thumbnails(Form)(1).get_Picture())
        End Using
    End Sub

    <Fact>
    Public Sub AWordWithNoMatchShowsNoVideosFound()
        Using Form As New Form1
            Form.Show()
            Form.Controls("TextBox1").Text = "qwerty"
            CType(Form.Controls("Button1"), Button).PerformClick()
            Dim Box As Form = Nothing
            WaitFor(Function()
                        ' Finding the box by its type name and reading it through the private
                        ' msgbox_text field only works where MessageBox appears as an open form of
                        ' that type.
                        Box = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                        Return Box IsNot Nothing
                    End Function)
            Dim Text = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box)
            ' Close runs through Invoke, on the thread that owns the box.
            Box.Invoke(New MethodInvoker(AddressOf Box.Close))
            Assert.Equal("No Videos found for 'qwerty'", Text)
            ' Waiting for "Done" lets the search finish before the form is disposed.
            WaitFor(Function() Form.Controls("Label3").Text = "Done")
        End Using
    End Sub
End Class
