' Fetches the web page whose address is typed into TxtUrl and shows its title, its keywords meta
' tag and its description meta tag. Button1 or the Enter key calls StartOrStop. That either
' cancels a running check or clears the old results and starts a background thread on CheckPage,
' and Button1's caption, "Start" or "Stop", records which state the form is in. CheckPage
' downloads the page off the form's thread and reports failures through Invoke. On success it
' hands the HTML to ShowTags on the form's thread, which finds the tags by plain text search and
' fills the result controls.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading

Public Class Form1

    ''' <summary>
    ''' Set by ShowTags: "ed1" when the keywords tag comes first among content-first meta tags, "ed2"
    ''' when the description tag does, empty to fall back to name-first lookup.
    ''' </summary>
    Private firstContentName As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Application.EnableVisualStyles()
    End Sub

    ''' <summary>
    ''' The worker that runs CheckPage; StartCheck makes a new one for each check, and StartOrStop
    ''' and CheckPage itself abort it.
    ''' </summary>
    Private Th As Thread

#Region "MAIN CODE"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtUrl.Focus()

    End Sub
    Private Sub StartCheck()
        PictureBox1.Visible = True
        Th = New Thread(New ThreadStart(AddressOf CheckPage))
        Th.IsBackground = True
        Button1.Text = "Stop"
        Label2.Visible = True
        Label2.Text = "Processing Request...."
        ' Started last, so a quick failure's "Start" is not overwritten by the lines above.
        Th.Start()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        StartOrStop()
    End Sub
    Private Sub StartOrStop()
        ' Errors in the steps below are skipped, so the rest of the reset still runs.
        On Error Resume Next
        ' A "Stop" caption means a check is running, so this press cancels it and clears any
        ' partial results.
        If Button1.Text = "Stop" Then
            PictureBox1.Visible = False
            lblTitle.Text = ""
            txtKeys.Text = ""
            txtDes.Text = ""
            Button1.Text = "Start"
            Label2.Visible = False
            Th.Abort()
            TxtUrl.Focus()
            Exit Sub
        End If
        ' A blank or all-space address shows a message dialog and starts no thread.
        If TxtUrl.Text.Trim = "" Then
            Dim f As New FrmUrl("Please enter the URL")
            f.Location = New Point(Me.Left + 200, Me.Top + 200)
            f.ShowDialog()
            TxtUrl.Focus()
            TxtUrl.SelectionStart = 0

            Exit Sub
        End If
        ' Results from the previous page are cleared so that ShowTags' placeholder checks judge
        ' only the new page.
        lblTitle.Text = ""
        txtKeys.Text = ""
        txtDes.Text = ""
        StartCheck()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim aa As MsgBoxResult
        aa = MessageBox.Show("Are U Sure to Exit?", "Prisalix Technology", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
        ' Only Yes ends the program at once; No and Cancel return to the form.
        If aa = MsgBoxResult.Yes Then End
    End Sub
    Private Sub CheckPage()
        Dim Html As String
        Dim sr As StreamReader = Nothing
        Try
            ' The text box belongs to the form's thread, so it is read there.
            Dim uri As New Uri("http://" + Trim(Me.Invoke(New Func(Of String)(Function() TxtUrl.Text))))
            Dim req As WebRequest = WebRequest.Create(uri)
            Dim result As WebResponse = req.GetResponse
            ' The body is decoded as UTF-8, whatever charset the server declares.
            sr = New StreamReader(result.GetResponseStream, Encoding.UTF8)
            Html = sr.ReadToEnd
            sr.Close()
        Catch ex As Exception When TypeOf ex Is WebException Or TypeOf ex Is UriFormatException
            ' An address that cannot be read, such as one with a space, is reported as a host that is not found.
            If TypeOf ex Is UriFormatException OrElse CType(ex, WebException).Status = WebExceptionStatus.NameResolutionFailure Then
                ' Invoke blocks this thread until the dialog is closed, so the abort below comes
                ' only after the user has seen the message.
                Me.Invoke(New MethodInvoker(Sub()
                                                Button1.Text = "Start"
                                                Label2.Visible = False
                                                PictureBox1.Visible = False
                                                Dim f As New FrmUrl("Invalid URL or Connection Failed")
                                                f.Location = New Point(Me.Left + 200, Me.Top + 200)
                                                f.ShowDialog()
                                            End Sub))
                Th.Abort()
                Exit Sub
            End If
            ' Any other failure, such as an error status or a timeout, ends the check and says so.
            Me.Invoke(New MethodInvoker(Sub()
                                            Label2.Text = "Request Failed."
                                            PictureBox1.Visible = False
                                            Button1.Text = "Start"
                                        End Sub))
            Exit Sub
        Finally
            ' Runs on every exit, so a reader left open by an exception during reading is closed
            ' too.
            If sr IsNot Nothing Then sr.Close()
        End Try
        ' The controls belong to the form's thread, so the page is read and shown there.
        Me.Invoke(New Action(Of String)(AddressOf ShowTags), Html)
    End Sub
    Private Sub ShowTags(ByVal Html As String)
        Dim Started As Integer = 0, Ended As Integer = 0, i As Integer = 0, j As Integer = 0
        Dim myString1 As String, myString2 As String
        ' The title is the text between the first <title> and the next </title>, matched in any
        ' case; 7 is the length of "<title>".
        Started = Html.IndexOf("<title>", StringComparison.OrdinalIgnoreCase)
        If Started <> -1 Then
            Ended = Html.IndexOf("</title>", Started, StringComparison.OrdinalIgnoreCase)
            If Ended <> -1 Then
                myString1 = Html.Substring(Started + 7, (Ended - (Started + 7)))
                lblTitle.Text = myString1
            End If
        End If
        ' Name-first form, where the name attribute comes before content.
        Started = Html.IndexOf("<META name=" + Chr(34) + "keywords" + Chr(34), StringComparison.OrdinalIgnoreCase)
        If Started = -1 Then
            Started = Html.IndexOf("<meta content=" + Chr(34), StringComparison.OrdinalIgnoreCase)
            If Started = -1 Then
                firstContentName = ""
            Else
                ' Both name searches start at the first content-first tag and need the tag to
                ' close right after the name's closing quote.
                i = Html.IndexOf("name=" + Chr(34) + "Keywords" + Chr(34) + ">", Started, StringComparison.OrdinalIgnoreCase)
                j = Html.IndexOf("name=" + Chr(34) + "Description" + Chr(34) + ">", Started, StringComparison.OrdinalIgnoreCase)
                ' Whichever name comes first after the first content-first tag is read now; the
                ' other, where the page has it, is read in the firstContentName check below.
                If i <> -1 And (i < j Or j = -1) Then
                    firstContentName = "ed1"
                    Ended = i
                    ' 15 is the length of '<meta content="', and the value is taken to end two
                    ' characters before name=, past its closing quote and one space: for <meta
                    ' content="x" name="Keywords"> at 0, name= is at 18, so the length is 18 - 17
                    ' = 1, giving x.
                    myString2 = Html.Substring(Started + 15, (Ended - (Started + 17)))
                    txtKeys.Text = myString2
                ElseIf j <> -1 Then
                    Dim myString3 As String
                    Ended = j
                    firstContentName = "ed2"
                    myString3 = Html.Substring(Started + 15, (Ended - (Started + 17)))
                    txtDes.Text = myString3
                Else
                    firstContentName = ""
                End If
            End If
        Else
            firstContentName = ""
            Ended = Html.IndexOf(">", Started)
            ' The search string is 21 characters and ' content="' adds 10, so the value starts at
            ' 31: for <META name="keywords" content="a,b"> at 0, the > is at 35 and the length 35
            ' - 32 = 3 drops the closing quote, giving a,b.
            myString2 = Html.Substring(Started + 31, (Ended - (Started + 32)))
            txtKeys.Text = myString2
        End If
        ' The second content-first value is read from the next '<meta content="' after the first
        ' name match, ending where the other name begins.
        If firstContentName = "ed1" And j <> -1 Then
            Ended = j
            Started = Html.IndexOf("<meta content=" + Chr(34), i, StringComparison.OrdinalIgnoreCase)
            Dim myString3 As String
            myString3 = Html.Substring(Started + 15, (Ended - (Started + 17)))
            txtDes.Text = myString3
        ElseIf firstContentName = "ed2" And i <> -1 Then
            Ended = i
            Started = Html.IndexOf("<meta content=" + Chr(34), j, StringComparison.OrdinalIgnoreCase)
            myString2 = Html.Substring(Started + 15, (Ended - (Started + 17)))
            txtKeys.Text = myString2
        Else
            ' Reached when no content-first pair was found, including when only one of the two
            ' names was; the description is then looked up name-first, and 34 is the length of
            ' '<META name="description" content="'.
            Started = Html.IndexOf("<META name=" + Chr(34) + "description" + Chr(34), StringComparison.OrdinalIgnoreCase)
            If Started <> -1 Then
                Ended = Html.IndexOf(">", Started)
                Dim myString3 As String
                myString3 = Html.Substring(Started + 34, (Ended - (Started + 35)))
                txtDes.Text = myString3
            End If
        End If
        Label2.Text = "Done."
        PictureBox1.Visible = False
        Button1.Text = "Start"
        ' Fields still empty after the search get a placeholder; the description check does not
        ' trim, so a description of only spaces is kept.
        If lblTitle.Text.Trim = "" Then lblTitle.Text = "No Title Found on the Page!"
        If txtKeys.Text.Trim = "" Then txtKeys.Text = "No KeyWords Found on the Page!"
        If txtDes.Text = "" Then txtDes.Text = "No Description Found On the Page!"
    End Sub
    Private Sub TxtUrl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtUrl.KeyDown
        If e.KeyValue = Keys.Enter Then
            StartOrStop()
        End If
    End Sub

#End Region

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Closing is cancelled every time, and Form2 is shown modally in its place.
        e.Cancel = True
        Dim f As New Form2
        f.Location = New Point(Me.Left + 200, Me.Top + 200)
        f.ShowDialog()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Dim x As New about
        ' The about box is placed relative to this form's current position.
        x.Location = New Point(Me.Left + 135, Me.Top + 70)
        x.ShowDialog()
    End Sub
    Private Sub TxtUrl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtUrl.TextChanged

    End Sub


End Class
