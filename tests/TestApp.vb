Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' All test classes join this collection, and parallelization is off for the whole assembly. Tests
''' therefore run one at a time against the single program instance and its UI thread.
''' </summary>
<CollectionDefinition("App")>
Public Class AppCollection
End Class

' Starts the program once through its own start-up on one UI thread and runs each test's code there.
Friend Module TestApp

    ''' <summary>
    ''' CloseDialogs fills this with the text of every modal dialog it closes. Tests clear it before
    ''' the step whose dialogs they check.
    ''' </summary>
    Public Messages As New List(Of String)
    ''' <summary>
    ''' Nothing means accept, choosing Yes when offered and otherwise OK. "No" and "Cancel" choose
    ''' those results. Any other text is typed into text boxes and editable combos and confirmed
    ''' with Open or Save.
    ''' </summary>
    Public Answer As String = Nothing
    Private ReadOnly Jobs As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private StartError As Exception
    ''' <summary>
    ''' Set once a job times out. Every later Run then fails at once instead of queuing behind a UI
    ''' thread that may still be busy.
    ''' </summary>
    Private Stuck As Boolean

    Public ReadOnly Property Forms As Global.NumberPDF.My.MyProject.MyForms
        Get
            Return Global.NumberPDF.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Creates the UI thread on the first call, as an STA thread for Windows Forms and as a
    ''' background thread so it cannot keep the process alive. The job runs on that thread. Its
    ''' exception, or a recorded start-up failure, is caught there and rethrown on the calling test
    ''' thread once the job has signalled.
    ''' </summary>
    Public Sub Run(ByVal Job As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(AddressOf UiLoop)
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.IsBackground = True
            UiThread.Start()
        End If
        If Stuck Then Throw New TimeoutException("the UI thread is stuck in an earlier test")
        Dim Done As New ManualResetEventSlim()
        Dim Failure As Exception = Nothing
        Jobs.Add(Sub()
                     Try
                         If StartError IsNot Nothing Then Throw New Exception("start-up failed", StartError)
                         Job()
                     Catch ex As Exception
                         Failure = ex
                     End Try
                     Done.Set()
                 End Sub)
        If Not Done.Wait(TimeSpan.FromSeconds(120)) Then
            Stuck = True
            Throw New TimeoutException("UI job did not finish")
        End If
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' Runs the program's start-up once, then serves jobs forever. A failed start-up still enters
    ''' the loop, so each Run can report StartError.
    ''' </summary>
    Private Sub UiLoop()
        Try
            Dim Config As String = NewDir()
            ' On Mono, per-user application data follows XDG_CONFIG_HOME, so settings go to a
            ' fresh temporary folder.
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Config)
            ' Mono's file dialogs open in the desktop folder and refuse every name where it is missing.
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop, Environment.SpecialFolderOption.DoNotVerify))
            ' This timer ticks on the UI thread, so it also fires inside a modal dialog's own
            ' message loop and can close a dialog that a job is blocked on.
            Dim Closer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler Closer.Tick, AddressOf CloseDialogs
            Closer.Start()
            Dim App As New Global.NumberPDF.My.MyApplication()
            ' OnStartup is non-public, so it is called by reflection with an empty argument list.
            ' This runs the program's own start-up without Application.Run.
            Dim OnStartup As MethodInfo = App.GetType().GetMethod("OnStartup", BindingFlags.Instance Or BindingFlags.NonPublic)
            OnStartup.Invoke(App, {New ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(New List(Of String)))})
            ' Switched off once here; a test that turns one of these on sets it back off itself.
            With Forms.FOknoParentNastroika
                .Check_ShowMsgOpenFolder.Checked = False
                .Check_ShowMsgJob.Checked = False
                .Check_NumberOknoProsmotr.Checked = False
            End With
            Forms.FOknoNumberPDF.Check_OpenFolderPosle.Checked = False
            Forms.FOknoNumberPDF.Show()
            Application.DoEvents()
        Catch ex As Exception
            StartError = ex
        End Try
        Do
            Dim Job As Action = Nothing
            ' Waits up to 20 ms for a job and otherwise pumps messages, so forms keep painting and
            ' the timer keeps ticking between tests.
            If Jobs.TryTake(Job, 20) Then Job() Else Application.DoEvents()
        Loop
    End Sub

    ' Closes every modal dialog (MsgBox, InputBox, file dialogs) and records its text; Answer picks the reply.
    Private Sub CloseDialogs(ByVal sender As Object, ByVal e As EventArgs)
        ' ToList takes a snapshot first, because clicking a button closes a form and changes
        ' OpenForms during the loop.
        For Each Dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not Dialog.Modal Then Continue For
            Dim Field As FieldInfo = Dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            ' Uses the dialog's private field msgbox_text when its type has one; otherwise it
            ' joins the text of every label in the dialog.
            Dim Text As String = If(Field IsNot Nothing, CStr(Field.GetValue(Dialog)), String.Join(" ", AllControls(Dialog).OfType(Of Label)().Select(Function(l) l.Text)))
            Messages.Add(Text)
            Dim Buttons As List(Of Button) = AllControls(Dialog).OfType(Of Button)().ToList()
            Dim Wanted As DialogResult = DialogResult.OK
            If Answer = "No" Then
                Wanted = DialogResult.No
            ElseIf Answer = "Cancel" Then
                Wanted = DialogResult.Cancel
            Else
                If Buttons.Any(Function(b) b.DialogResult = DialogResult.Yes) Then Wanted = DialogResult.Yes
                If Answer IsNot Nothing Then
                    Dim Owner As FieldInfo = Dialog.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)
                    ' When the dialog's private owner field holds a FolderBrowserDialog, Answer
                    ' becomes its selected path.
                    If Owner IsNot Nothing AndAlso TypeOf Owner.GetValue(Dialog) Is FolderBrowserDialog Then CType(Owner.GetValue(Dialog), FolderBrowserDialog).SelectedPath = Answer
                    For Each Box As Control In AllControls(Dialog).Where(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown))
                        Box.Text = Answer
                    Next
                    ' "&" is stripped because it marks a keyboard mnemonic in button text.
                    Dim Accept As Button = Buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save")
                    If Accept IsNot Nothing Then
                        Accept.PerformClick()
                        ' The Open or Save click has already answered this dialog, so the
                        ' DialogResult step below is skipped.
                        Continue For
                    End If
                End If
            End If
            Dim Choice As Button = Buttons.FirstOrDefault(Function(b) b.DialogResult = Wanted)
            ' When no button carries the wanted result, setting DialogResult on the modal form
            ' closes it with that result.
            If Choice IsNot Nothing Then Choice.PerformClick() Else Dialog.DialogResult = Wanted
        Next
    End Sub

    Private Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        ' Recursive and depth-first: each control comes before its own children.
        Return Parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Function NewDir() As String
        ' Eight hex characters of a new GUID keep folders from separate calls apart.
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "numberpdf-test-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Dir)
        Return Dir
    End Function

    ' A PDF whose page i shows the text "P<i>" (standard Helvetica, no font files needed).
    Public Function MakePdf(ByVal FileName As String, ByVal Pages As Integer, Optional ByVal WidthPt As Double = 595, Optional ByVal HeightPt As Double = 842) As String
        Dim Document As New PdfDocument()
        ' One Type1 Helvetica font dictionary is shared by all pages through an indirect
        ' reference. It must be added as a document object before Reference can be used.
        Dim Font As New PdfDictionary(Document)
        Font.Elements("/Type") = New PdfName("/Font")
        Font.Elements("/Subtype") = New PdfName("/Type1")
        Font.Elements("/BaseFont") = New PdfName("/Helvetica")
        Document.Internals.AddObject(Font)
        For i As Integer = 1 To Pages
            Dim Page As PdfPage = Document.AddPage()
            Page.Width = PdfSharp.Drawing.XUnit.FromPoint(WidthPt)
            Page.Height = PdfSharp.Drawing.XUnit.FromPoint(HeightPt)
            Dim Fonts As New PdfDictionary(Document)
            Fonts.Elements("/F1") = Font.Reference
            Page.Resources.Elements("/Font") = Fonts
            ' PDF text operators: begin text, select font F1 at size 24, move to (100, 400), show
            ' "P" followed by the page number, end text.
            Page.Contents.AppendContent().CreateStream(Text.Encoding.ASCII.GetBytes("BT /F1 24 Tf 100 400 Td (P" & i & ") Tj ET"))
        Next
        Document.Save(FileName)
        Return FileName
    End Function

    Public Function PageCount(ByVal FileName As String) As Integer
        Using Document As PdfDocument = PdfReader.Open(FileName, PdfDocumentOpenMode.Import)
            Return Document.PageCount
        End Using
    End Function

    Public Function PdfText(ByVal FileName As String) As String
        ' pdftotext writes the text to standard output because of the "-" argument. The output is
        ' read to the end before WaitForExit, so a full pipe cannot block the tool.
        Dim Info As New ProcessStartInfo("pdftotext", "-layout """ & FileName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Tool As Process = Process.Start(Info)
            Dim Output As String = Tool.StandardOutput.ReadToEnd()
            Tool.WaitForExit()
            Return Output
        End Using
    End Function

    ' Clears the main table and adds the files as the program does.
    Public Sub AddFiles(ParamArray FileNames() As String)
        With Forms.FOknoNumberPDF.Tablica
            .Rows.Clear()
            For Each FileName As String In FileNames
                Global.NumberPDF.FOknoNumberPDFModul.SubVstavitStrokiVTablicu(Path.GetFileName(FileName), FileName)
            Next
            ' Renumbers column 0 after the rows are inserted.
            Global.NumberPDF.ModulDataGridView.SubPereNumerovatStolbec(Forms.FOknoNumberPDF.Tablica, 0)
            ' Makes the first file's row current; tests that choose the active-file options rely
            ' on this.
            If .Rows.Count > 0 Then .CurrentCell = .Rows(0).Cells(1)
        End With
    End Sub

End Module
