Imports System.Net
Imports System.Threading
Imports System.Text.RegularExpressions
Imports System.IO
''' <summary>
''' Main window: a text search, twenty thumbnail controls filled from one results page, and Next and
''' Previous labels that change CurrentPage and reload through the background worker.
''' </summary>
Public Class Form1

    'Stores The Entered Word To Search
    Private SearchWord As String
    'Download From Host Flag
    Private IsDownloadingPage As Boolean
    Private Images() As String
    'The Current Page GUI is on
    Private CurrentPage As Integer = 1

    'True : DownloadingThread Is Working Now , False : Not Working
    Private DownloadingImages As Boolean = False

    'True : Download Process will suspend , False : Will not
    Private StopThread As Boolean = False

    'Holds All links
    Private Links() As String

    'Holds Termiss
    Private Titles() As String
    Public PageContent As String

    'File Download
    Private SourceFile As String
    Private DestinationFile As String
    Private DownloadImages As Thread
    Private WithEvents MyDownloads As New Net.WebClient

    'The BackrgoundWorker Object
    Private WithEvents DownloadingThread As New System.ComponentModel.BackgroundWorker

    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Long, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Long) As Long

    'Clips Page Contert
    Private Sub GetEntries()
        'Divide Page Content to Get The Results Only
        Dim Entries() As String = Split(PageContent, "<!-- start search results -->")
        ' Entries(1) exists only when the start marker was found. Otherwise this raises the index
        ' error that DoWork reports as "No Videos found".
        Entries = Split(Entries(1), "<!-- end search results -->")
        PageContent = Entries(0)
    End Sub
    Private Sub GetImages()
        'Create Thread to handle the download
        Dim DownloadPictures As New Thread(AddressOf DownloadImagesFromHost)
        DownloadPictures.Start()
       
    End Sub
    'Downloads The Pictures To The Temp Folder And Shows Each On Its Thumbnail
    Private Sub DownloadImagesFromHost()
        'Wait Until The Previous Download Has Stopped
        While DownloadingImages
            Thread.Sleep(50)
        End While
        StopThread = False
        DownloadingImages = True
        ' Every address that IsImage accepts is a result's picture, in result order.
        Dim Entries() As String = TestRegExp("(http://)[^ \n\r\""\<\\]+", PageContent)
        Dim i As Integer
        ReDim Images(19)
        For intI As Integer = 1 To UBound(Entries)
            If IsImage(Entries(intI)) And i < 20 Then
                Images(i) = Entries(intI)
                i = i + 1
            End If
        Next intI
        Dim ctl As Control
        For i = 0 To 19
            If StopThread Or Images(i) = "" Then Exit For
            SourceFile = Images(i)
            DestinationFile = Application.StartupPath & "\Temp\" & i & ".jpg"
            Try
                MyDownloads.DownloadFile(SourceFile, DestinationFile)
            Catch ex As WebException
                ' A picture that cannot be had leaves its thumbnail empty.
                Continue For
            End Try
            ' Picture i goes to the thumbnail whose TabIndex is i + 1, unless a new load began.
            For Each ctl In Me.Controls
                If TypeOf ctl Is AxProjet1.AxUserControl1 And ctl.TabIndex = i + 1 And Not StopThread Then
                    Dim UserControl1 As AxProjet1.AxUserControl1 = ctl
                    UserControl1.set_Picture(DestinationFile)
                End If
            Next ctl
        Next i
        DownloadingImages = False
    End Sub
    'Clears The Pictures Of All Thumbnails
    Private Sub UnloadAllPictures()
        Dim ctl As Control
        For Each ctl In Me.Controls
            If TypeOf ctl Is AxProjet1.AxUserControl1 Then
                Dim UserControl1 As AxProjet1.AxUserControl1 = ctl
                UserControl1.set_Picture("")
            End If
        Next ctl
    End Sub
    'Clears The Titles Of All Thumbnails
    Private Sub ClearAllTitles()
        Dim ctl As Control
        For Each ctl In Me.Controls
            If TypeOf ctl Is AxProjet1.AxUserControl1 Then
                Dim UserControl1 As AxProjet1.AxUserControl1 = ctl
                UserControl1.set_Title("")
            End If
        Next ctl
    End Sub
    'Looks for the titles
    Private Sub GetTitles()
        ' A title stands in the title attribute of its result's link; Mid drops the 7 characters
        ' of title=" before it.
        Dim Entries() As String = TestRegExp("(title="")[^""]*", PageContent)
        ReDim Titles(19)
        For intI As Integer = 1 To Math.Min(UBound(Entries), 20)
            Titles(intI - 1) = Mid(Entries(intI), 8)
        Next intI
        ' Title i goes to the thumbnail whose TabIndex is i + 1; the ones with no result are emptied.
        Dim ctl As Control
        For Each ctl In Me.Controls
            If TypeOf ctl Is AxProjet1.AxUserControl1 Then
                Dim UserControl1 As AxProjet1.AxUserControl1 = ctl
                UserControl1.set_Title("" & Titles(ctl.TabIndex - 1))
            End If
        Next ctl
    End Sub
    'Looks for needed links
    Private Sub GetLinks()
        Dim i As Integer
        ' A match starts at a quote followed by /watch and runs until a space, newline, quote, <
        ' or backslash.
        Dim Entries() As String = TestRegExp("(""/watch)[^ \n\r\""\<\\]+", PageContent)
        ' Twenty slots, one per thumbnail control (indexes 0 to 19).
        ReDim Links(19)
        ' Entries(0) is the empty slot TestRegExp always puts first, so matches start at 1. Step 2
        ' keeps the 1st, 3rd, 5th match and so on, filling Links 0, 1, 2 in turn up to the 40th match.
        For intI As Short = 1 To Math.Min(UBound(Entries), 40) Step 2
            Links(i) = Entries(intI)
            i = i + 1
            Application.DoEvents()
        Next intI
    End Sub
    Public Function TestRegExp(ByVal myPattern As String, ByVal myString As String) As String()
        Dim myRegExp As Regex = New Regex(myPattern)
        Dim myMatch As Match
        Dim myMatchCollection As MatchCollection
        ' The array starts with one empty element, so the result always has length matches + 1.
        ' For example, three matches give four elements with UBound 3.
        Dim myGroups() As String = New String(0) {}
        myMatchCollection = myRegExp.Matches(myString)
        For Each myMatch In myMatchCollection
            ReDim Preserve myGroups(UBound(myGroups) + 1)
            myGroups(UBound(myGroups)) = myMatch.Value
        Next
        Return myGroups
    End Function
    'Thread Code
    Private Sub DownloadingThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles DownloadingThread.DoWork
        ' The out-of-bounds error means no results; any other error shows its own message.
        Try
            'Download The HTML of the Page
            GetPageContent("http://www.youtube.com/results?search_query=" & Uri.EscapeDataString(SearchWord) & "&page=" & CurrentPage)
            'Download the Data needed
            LoadData()
        Catch ex As Exception 
            'Check For Error as if  no Data Avilable
            If ex.Message = "Index was outside the bounds of the array." Then MsgBox("No Videos found for '" & SearchWord & "'") Else MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This runs on the thread that started the worker, so Label3 can be set here. It shows "Done"
    ''' even when DoWork caught an error.
    ''' </summary>
    Private Sub DownloadingThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles DownloadingThread.RunWorkerCompleted
        'When Thread Is completed
        Label3.Text = "Done"
    End Sub
    'Get The HTML fromthe Page
    Public Sub GetPageContent(ByVal Address As String)
        Dim MyClient As System.Net.HttpWebResponse
        PageContent = ""
        Dim MyCall As System.Net.HttpWebRequest
        MyCall = Net.HttpWebRequest.Create(Address)
        MyClient = MyCall.GetResponse
        Dim SR As New System.IO.StreamReader(MyClient.GetResponseStream, System.Text.Encoding.UTF8)
        PageContent = SR.ReadToEnd()
        ' Closing the response frees its connection for the picture downloads.
        MyClient.Close()

    End Sub
    'Search Button
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' RunWorkerAsync raises an exception while the worker is busy, so a click during a load is
        ' ignored.
        If DownloadingThread.IsBusy Then Exit Sub
        If DownloadingImages = True Then StopThread = True
        DownloadingThread.CancelAsync()
        ' A new search always restarts at the first page.
        CurrentPage = 1
        'Clear Msglabel
        Label3.Text = "Loading Data ..."
        'Take Word to search for
        SearchWord = TextBox1.Text
        'Start Thread
        DownloadingThread.RunWorkerAsync()
    End Sub
    Private Sub LoadData()

        ' GetEntries must run before GetTitles and GetLinks, because it cuts PageContent down to
        ' the results block they parse.
        UnloadAllPictures()
        'Get Data
        GetEntries()
        GetTitles()
        GetLinks()
        ' GetImages starts its own thread and returns at once, so DoWork can finish before the
        ' images do.
        GetImages()

    End Sub
    Private Function IsImage(ByVal Path As String) As Boolean
        'Is It A Picture
        If Path = "" Then Return False
        ' This takes the last three characters: for "a.jpg" (length 5), Mid starts at 3 and gives
        ' "jpg". The test is case sensitive, and a Path shorter than three characters makes the
        ' start below 1, which Mid rejects.
        Dim Extention As String = Mid(Path, Len(Path) - 2)
        If Extention = "jpg" Or Extention = "gif" Or Extention = "png" Then Return True
        Return False
    End Function
    'Deubg Testing
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub AxUserControl1_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Dim ctl As Control
        For Each ctl In Me.Controls
            ' Moving over the form clears the highlight on every thumbnail; each control's
            ' MouseInEvent handler colours only itself.
            If TypeOf ctl Is AxProjet1.AxUserControl1 Then
                Dim UserControl1 As AxProjet1.AxUserControl1 = ctl
                UserControl1.UnColorIt()
            End If
        Next ctl

    End Sub
    'Playing It In My Way Test
    Private Sub Form1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move


    End Sub
    Private Sub AxUserControl1_MouseInEvent_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl1.MouseInEvent
        AxUserControl1.ColoreIt()
    End Sub

    Private Sub AxUserControl11_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl11.MouseInEvent
        AxUserControl11.ColoreIt()
    End Sub

    Private Sub AxUserControl12_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl12.MouseInEvent
        AxUserControl12.ColoreIt()
    End Sub

    Private Sub AxUserControl13_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl13.MouseInEvent
        AxUserControl13.ColoreIt()
    End Sub

    Private Sub AxUserControl14_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl14.MouseInEvent
        AxUserControl14.ColoreIt()
    End Sub

    Private Sub AxUserControl19_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl19.MouseInEvent
        AxUserControl19.ColoreIt()
    End Sub

    Private Sub AxUserControl18_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl18.MouseInEvent
        AxUserControl18.ColoreIt()
    End Sub

    Private Sub AxUserControl17_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl17.MouseInEvent
        AxUserControl17.ColoreIt()
    End Sub

    Private Sub AxUserControl16_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl16.MouseInEvent
        AxUserControl16.ColoreIt()
    End Sub

    Private Sub AxUserControl15_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl15.MouseInEvent
        AxUserControl15.ColoreIt()
    End Sub

    Private Sub AxUserControl114_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl114.MouseInEvent
        AxUserControl114.ColoreIt()
    End Sub

    Private Sub AxUserControl113_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl113.MouseInEvent
        AxUserControl113.ColoreIt()
    End Sub

    Private Sub AxUserControl112_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl112.MouseInEvent
        AxUserControl112.ColoreIt()
    End Sub

    Private Sub AxUserControl111_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl111.MouseInEvent
        AxUserControl111.ColoreIt()
    End Sub

    Private Sub AxUserControl110_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl110.MouseInEvent
        AxUserControl110.ColoreIt()
    End Sub

    Private Sub AxUserControl119_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl119.MouseInEvent
        AxUserControl119.ColoreIt()

    End Sub

    Private Sub AxUserControl118_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl118.MouseInEvent
        AxUserControl118.ColoreIt()
    End Sub

    Private Sub AxUserControl117_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl117.MouseInEvent
        AxUserControl117.ColoreIt()
    End Sub

    Private Sub AxUserControl116_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl116.MouseInEvent
        AxUserControl116.ColoreIt()
    End Sub

    Private Sub AxUserControl115_MouseInEvent(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl115.MouseInEvent
        AxUserControl115.ColoreIt()

    End Sub
    Private Sub AxUserControl1_PictureClick(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub
    'Wehn Clicking A Picture
    Private Sub AxUserControl1_PictureClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxUserControl1.PictureClick, AxUserControl11.PictureClick, AxUserControl12.PictureClick, AxUserControl13.PictureClick, AxUserControl14.PictureClick, AxUserControl15.PictureClick, AxUserControl16.PictureClick, AxUserControl17.PictureClick, AxUserControl18.PictureClick, AxUserControl19.PictureClick, AxUserControl110.PictureClick, AxUserControl111.PictureClick, AxUserControl112.PictureClick, AxUserControl113.PictureClick, AxUserControl114.PictureClick, AxUserControl115.PictureClick, AxUserControl116.PictureClick, AxUserControl117.PictureClick, AxUserControl118.PictureClick, AxUserControl119.PictureClick
        'Open Infrom From The PIcture
        ' A thumbnail that got no result has no link, and then there is nothing to play.
        If Links Is Nothing OrElse Links(sender.TabIndex - 1) = "" Then Exit Sub

        Dim MyForm As New Form2
        ' TabIndex 1 to 20 on the thumbnail controls maps to Links 0 to 19. A link such as
        ' "/watch?v=abc (with its leading quote) splits on "=" into "/watch?v and abc, so
        ' FirstSplit(1) is the video id.
        Dim FirstSplit() As String = Split(Links(sender.TabIndex - 1), "=")
        MyForm.AxShockwaveFlash1.Movie = "http://www.youtube.com/v/" & FirstSplit(1)

        ' Titles is indexed the same way as Links, so both must keep the result order.
        MyForm.Text = Titles(sender.tabindex - 1)
        MyForm.AxShockwaveFlash1.Play()
        MyForm.Show()


    End Sub
    'Next Page
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        If DownloadingThread.IsBusy Then Exit Sub
        If DownloadingImages = True Then StopThread = True
        DownloadingThread.CancelAsync()
        'Clear Msglabel
        Label3.Text = "Loading Data ..."
        ' There is no upper page limit; a page past the end shows the "No Videos found" box.
        CurrentPage = CurrentPage + 1
        DownloadingThread.RunWorkerAsync()
    End Sub
    'Previous Page
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        If DownloadingThread.IsBusy Then Exit Sub
        ' Page 1 is the lowest, so Previous does nothing there.
        If CurrentPage = 1 Then Exit Sub
        If DownloadingImages = True Then StopThread = True
        DownloadingThread.CancelAsync()
        'Clear Msglabel
        Label3.Text = "Loading Data ..."
        CurrentPage = CurrentPage - 1
        DownloadingThread.RunWorkerAsync()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without this, CancelAsync raises InvalidOperationException.
        DownloadingThread.WorkerSupportsCancellation = True

        'Create The Temp Folder To Set All Temp Data In It
        'Check If Temp Directory Exists If Exisits Do nothing
        If Dir(Application.StartupPath & "\Temp") = "" Then System.IO.Directory.CreateDirectory(Application.StartupPath & "\Temp")
        ClearAllTitles()

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

        'Open The Sign Up Page Directly To Upload A Video 
        'IE Directly To Sign Up Page In Youtube
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://www.youtube.com/signup?next=/my_videos_upload%3F")
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' This repeats the Button1 search steps, so changes there must be made here too.
        If e.KeyChar = ChrW(Keys.Return) Then
            'Equivalent To The Button1 Clicl
            If DownloadingThread.IsBusy Then Exit Sub
            If DownloadingImages = True Then StopThread = True
            DownloadingThread.CancelAsync()
            CurrentPage = 1
            'Clear Msglabel
            Label3.Text = "Loading Data ..."
            'Take Word to search for
            SearchWord = TextBox1.Text

            'Start Thread
            DownloadingThread.RunWorkerAsync()

        End If

    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        MsgBox("This program was developed By : Jane Doe" + ControlChars.NewLine + "MSN : jane.doe@example.com")
    End Sub
End Class
