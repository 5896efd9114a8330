''' <summary>
''' Drives the hostpdf main form end to end: each test starts the program's own main form, presses
''' its buttons and checks the text that the AxPDFViewer stub writes on its face. Press clicks a
''' button while a 100 ms timer finds every modal dialog the click opens and answers it. WritePdf
''' builds the PDF files that the Load helper feeds through the open dialog. ViewerLines splits the
''' viewer's Text into its document, bars, off and read-only lines. xUnit builds a new instance for
''' each test, so each test gets a fresh form, and Dispose closes that form afterwards.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As Form = StartForm()
    ''' <summary>
    ''' The viewer is looked up by its control name on the form itself, so it must sit directly on
    ''' the form and not inside a container.
    ''' </summary>
    Private ReadOnly viewer As AxPDFViewerLib.AxPDFViewer = form.Controls("AxPDFViewer1")

    ' Has the program's own start make its main form, and shows it.
    Private Shared Function StartForm() As Form
        ' The program's own MyApplication is created and asked, through its non-public
        ' OnCreateMainForm, to build the main form, just as the program's start would.
        Dim application = Activator.CreateInstance(GetType(hostpdf.Form1).Assembly.GetType("hostpdf.My.MyApplication"))
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        application.GetType().GetMethod("OnCreateMainForm", flags).Invoke(application, Nothing)
        Dim main As Form = application.GetType().GetProperty("MainForm", flags).GetValue(application)
        main.Show()
        Return main
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ' Presses the button and answers, in turn, each dialog that it opens; a dialog beyond the answers is
    ' closed. Returns each dialog's title and message.
    Private Function Press(button As String, ParamArray answers As Action(Of Form)()) As List(Of String)
        Dim seen As New List(Of Form)
        Dim said As New List(Of String)
        ' PerformClick blocks while a modal dialog runs its own message loop, and timer ticks
        ' still fire in that loop, so the timer is what answers the dialogs.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso Not seen.Contains(f)).ToList()
                    seen.Add(dialog)
                    ' Message boxes are read through a private msgbox_text field. A dialog type
                    ' without that field gives Nothing, so only its title and ": " are kept, as
                    ' with "Print: ".
                    said.Add(dialog.Text & ": " & dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)?.GetValue(dialog))
                    ' Answers go to dialogs in the order they are first seen, and seen keeps a
                    ' dialog from being answered twice.
                    If seen.Count <= answers.Length Then answers(seen.Count - 1)(dialog) Else dialog.Close()
                Next
            End Sub
        timer.Start()
        CType(form.Controls(button), Button).PerformClick()
        ' The timer is only disposed once PerformClick returns, which is after every dialog has
        ' closed.
        timer.Dispose()
        Return said
    End Function

    Private Shared Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each child As Control In parent.Controls
            Yield child
            For Each inner In AllControls(child)
                Yield inner
            Next
        Next
    End Function

    Private Shared Function ClickOn(text As String) As Action(Of Form)
        ' First throws when the dialog has no button with that text, which fails the test.
        Return Sub(dialog) AllControls(dialog).OfType(Of Button).First(Function(b) b.Text = text).PerformClick()
    End Function

    Private Shared Function OpenFile(path As String) As Action(Of Form)
        Return Sub(dialog)
                   ' The editable combo box, with DropDown style, is taken to be the file dialog's
                   ' file-name field.
                   AllControls(dialog).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   ClickOn("Open")(dialog)
               End Sub
    End Function

    ' Writes a PDF of blank pages by hand: catalog, page tree, pages, and an xref table of their offsets.
    Private Shared Function WritePdf(pages As Integer) As String
        ' Objects are numbered in list order: catalog 1, page tree 2, pages 3 onward. For pages =
        ' 3 the Kids are "3 0 R 4 0 R 5 0 R" and Count is 3.
        Dim objects As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>",
            "<< /Type /Pages /Kids [" & String.Join(" ", Enumerable.Range(3, pages).Select(Function(n) n & " 0 R")) & "] /Count " & pages & " >>"}
        objects.AddRange(Enumerable.Repeat("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 200 200] >>", pages))
        Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
        Dim offsets As New List(Of Integer)
        For i = 0 To objects.Count - 1
            ' All the text is ASCII, so the builder's length equals the byte offset that the xref
            ' table needs.
            offsets.Add(pdf.Length)
            pdf.Append(i + 1 & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
        Next
        Dim xref = pdf.Length
        ' The xref table has one entry more than there are objects, for the free entry 0. Each
        ' entry is 19 characters plus LF, which makes the 20 bytes the format requires.
        pdf.Append("xref" & vbLf & "0 " & objects.Count + 1 & vbLf & "0000000000 65535 f " & vbLf)
        offsets.ForEach(Sub(offset) pdf.Append(offset.ToString("D10") & " 00000 n " & vbLf))
        pdf.Append("trailer" & vbLf & "<< /Size " & objects.Count + 1 & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF")
        ' The name pages<N>.pdf is what the viewer's first line shows, as in "pages3.pdf: page 1
        ' of 3".
        Dim file = Path.Combine(Path.GetTempPath(), "pages" & pages & ".pdf")
        IO.File.WriteAllText(file, pdf.ToString())
        Return file
    End Function

    Private Sub Load(pages As Integer)
        Press("LoadPDF", OpenFile(WritePdf(pages)))
    End Sub

    ' The lines on the viewer's face: the document and page, the bars shown, what is off, read only.
    Private ReadOnly Property ViewerLines As String()
        Get
            Return viewer.Text.Split({vbCrLf}, StringSplitOptions.None)
        End Get
    End Property

    <Fact>
    Public Sub StartOpensForm1WithItsButtonsAndTheViewer()
        Assert.IsType(Of hostpdf.Form1)(form)
        ' Only buttons placed directly on the form are counted.
        Assert.Equal(17, form.Controls.OfType(Of Button).Count())
        Assert.Equal("no document", ViewerLines(0))
    End Sub

    <Fact>
    Public Sub LoadPdfShowsEachFileFromItsFirstPageAndCancelKeepsIt()
        Load(3)
        Assert.Equal("pages3.pdf: page 1 of 3", ViewerLines(0))
        Load(5)
        Assert.Equal("pages5.pdf: page 1 of 5", ViewerLines(0))
        ' Cancelling the open dialog leaves the viewer on the file it already had.
        Press("LoadPDF", ClickOn("Cancel"))
        Assert.Equal("pages5.pdf: page 1 of 5", ViewerLines(0))
    End Sub

    <Fact>
    Public Sub IsPdfReaderInstalledFollowsTheRegistry()
        Assert.Equal({"hostpdf: Please installed the Adobe PDF Reader before using the component."}, Press("PDFInstalled"))
        ' The key is made under ClassesRoot for the second check and removed in Finally, even when
        ' the assertion fails.
        Microsoft.Win32.Registry.ClassesRoot.CreateSubKey("AcroPDF.PDF").Dispose()
        Try
            Assert.Equal({"hostpdf: Ok. Your computer has installed the Adobe Reader"}, Press("PDFInstalled"))
        Finally
            Microsoft.Win32.Registry.ClassesRoot.DeleteSubKey("AcroPDF.PDF")
        End Try
    End Sub

    <Theory>
    <InlineData("ShowToolbars", "Toolbars")>
    <InlineData("ShowScrollbar", "Scrollbar")>
    <InlineData("ShowTitlebar", "Titlebar")>
    Public Sub EachShowHideButtonFlipsItsOwnBarAlone(button As String, bar As String)
        Dim bars = {"Titlebar", "Toolbars", "Scrollbar"}
        Press(button)
        Assert.Equal(bars.Select(Function(b) b <> bar), bars.Select(Function(b) CBool(CallByName(viewer, b, CallType.Get))))
        Press(button)
        ' A second press of the same button shows all three bars again.
        Assert.All(bars, Sub(b) Assert.True(CallByName(viewer, b, CallType.Get)))
    End Sub

    <Fact>
    Public Sub CloseShowsNoDocument()
        Load(3)
        Press("CloseDoc")
        Assert.Equal("no document", ViewerLines(0))
    End Sub

    <Fact>
    Public Sub AboutOpensItsMessageBox()
        Assert.StartsWith("About PDF Viewer: ", Assert.Single(Press("AboutPDF")))
    End Sub

    <Fact>
    Public Sub PageButtonsMoveThePageAndStopAtBothEnds()
        Load(3)
        ' Each entry is "button:expected page". Pressing NextPage at 3 and Prev at 1 checks that
        ' the page stays within 1 to 3.
        For Each move In {"NextPage:2", "NextPage:3", "NextPage:3", "Prev:2", "First:1", "Prev:1", "LastPage:3"}
            Press(move.Split(":"c)(0))
            Assert.Equal("pages3.pdf: page " & move.Split(":"c)(1) & " of 3", ViewerLines(0))
        Next
    End Sub

    <Fact>
    Public Sub PrintOutOffersEveryPageAndCancelPrintsNothing()
        Load(4)
        Dim offered As String() = Nothing
        Dim said = Press("PrintOut",
                         Sub(dialog)
                             ' An exact type match excludes TextBox subclasses. The two fields are
                             ' expected to hold the From and To pages that PrintWithDialog sets, 1
                             ' and 4.
                             offered = AllControls(dialog).Where(Function(c) c.GetType() Is GetType(TextBox)).Select(Function(c) c.Text).ToArray()
                             ClickOn("Cancel")(dialog)
                         End Sub)
        Assert.Equal({"1", "4"}, offered)
        Assert.Equal({"Print: "}, said)
    End Sub

    <Theory>
    <InlineData("DisableToolbarMenu", "off: toolbar right-click menu")>
    <InlineData("DisableViewMenu", "off: view right-click menu")>
    <InlineData("DisableCopy", "off: copy hotkey")>
    <InlineData("DisablePrint", "off: print hotkey")>
    <InlineData("DisableHotkeys", "off: copy hotkey, print hotkey, save hotkey, search hotkey, bookmarks hotkey, thumbnails hotkey, toolbars hotkey", "read only")>
    Public Sub DisableButtonsSwitchOffWhatTheyName(button As String, ParamArray expected As String())
        Press(button)
        ' Skip(2) drops the document line and the shown-bars line, leaving the off line and, if it
        ' is set, the read-only line.
        Assert.Equal(expected, ViewerLines.Skip(2))
    End Sub
End Class
