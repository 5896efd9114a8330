' Stand-in for the ActiveX PDF viewer control AxPDFViewerLib.AxPDFViewer, which drives Adobe Reader
' on Windows. There is no COM here, so this plain Windows Forms control renders no PDF: it reads the page
' count with PdfPig and shows on its face, and in its Text, what each call did.
Public Class AxPDFViewer
    Inherits Control
    Implements ISupportInitialize

    Private ReadOnly bars As String() = {"title bar", "toolbars", "scroll bar"}
    ' The bars hidden and the right-click menus and hotkeys switched off, in the order they went.
    Private ReadOnly switchedOff As New List(Of String)
    Private fileName As String
    Private pageCount, page As Integer
    Private readOnlyDocument As Boolean

    Public Property OcxState As AxHost.State

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        ShowState()
    End Sub

    Public ReadOnly Property AdobeReaderIsInstalled As Boolean
        Get
            Using key = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("AcroPDF.PDF")
                Return key IsNot Nothing
            End Using
        End Get
    End Property

    Public Sub LoadFile(path As String)
        Try
            Using document = UglyToad.PdfPig.PdfDocument.Open(path)
                pageCount = document.NumberOfPages
            End Using
        Catch ex As Exception
            MessageBox.Show(IO.Path.GetFileName(path) & " could not be opened as a PDF: " & ex.Message, "PDF Viewer")
            Return
        End Try
        fileName = path
        ShowPage(1)
    End Sub

    Public Sub Clear()
        fileName = Nothing
        ShowState()
    End Sub

    Public Sub GotoFirstPage()
        ShowPage(1)
    End Sub

    Public Sub GotoPreviousPage()
        ShowPage(page - 1)
    End Sub

    Public Sub GotoNextPage()
        ShowPage(page + 1)
    End Sub

    Public Sub GotoLastPage()
        ShowPage(pageCount)
    End Sub

    Private Sub ShowPage(target As Integer)
        If fileName Is Nothing Then Return
        page = Math.Max(1, Math.Min(pageCount, target))
        ShowState()
    End Sub

    Public Property Titlebar As Boolean
        Get
            Return Not switchedOff.Contains(bars(0))
        End Get
        Set(value As Boolean)
            SwitchOff(bars(0), Not value)
        End Set
    End Property

    Public Property Toolbars As Boolean
        Get
            Return Not switchedOff.Contains(bars(1))
        End Get
        Set(value As Boolean)
            SwitchOff(bars(1), Not value)
        End Set
    End Property

    Public Property Scrollbar As Boolean
        Get
            Return Not switchedOff.Contains(bars(2))
        End Get
        Set(value As Boolean)
            SwitchOff(bars(2), Not value)
        End Set
    End Property

    Public Sub DisableToolbarRightClickMenu(disable As Boolean)
        SwitchOff("toolbar right-click menu", disable)
    End Sub

    Public Sub DisableViewRightClickMenu(disable As Boolean)
        SwitchOff("view right-click menu", disable)
    End Sub

    Public Sub DisableHotKeyCopy()
        SwitchOff("copy hotkey", True)
    End Sub

    Public Sub DisableHotKeyPrint()
        SwitchOff("print hotkey", True)
    End Sub

    Public Sub DisableHotKeySave()
        SwitchOff("save hotkey", True)
    End Sub

    Public Sub DisableHotKeySearch()
        SwitchOff("search hotkey", True)
    End Sub

    Public Sub DisableHotKeyShowBookMarks()
        SwitchOff("bookmarks hotkey", True)
    End Sub

    Public Sub DisableHotKeyShowThumnails()
        SwitchOff("thumbnails hotkey", True)
    End Sub

    Public Sub DisableHotKeyShowToolbars()
        SwitchOff("toolbars hotkey", True)
    End Sub

    Public Sub SetReadOnly()
        readOnlyDocument = True
        ShowState()
    End Sub

    Private Sub SwitchOff(item As String, off As Boolean)
        switchedOff.Remove(item)
        If off Then switchedOff.Add(item)
        ShowState()
    End Sub

    Public Sub AboutPDFViewer()
        MessageBox.Show("PDF Viewer stand-in: shows the page count and state of a PDF file; renders no page.", "About PDF Viewer")
    End Sub

    Public Sub PrintWithDialog()
        If fileName Is Nothing Then Return
        Using dialog As New PrintDialog With {.AllowSomePages = True}
            With dialog.PrinterSettings
                .MinimumPage = 1
                .MaximumPage = pageCount
                .FromPage = 1
                .ToPage = pageCount
            End With
            If dialog.ShowDialog() <> DialogResult.OK Then Return
            Dim settings = dialog.PrinterSettings
            Dim printed = If(settings.PrintRange = PrintRange.SomePages, settings.FromPage, 1) - 1
            Dim last = If(settings.PrintRange = PrintRange.SomePages, settings.ToPage, pageCount)
            Using document As New PrintDocument With {.PrinterSettings = settings, .DocumentName = IO.Path.GetFileName(fileName)}
                AddHandler document.PrintPage,
                    Sub(sender, e)
                        printed += 1
                        ' The stub prints each page as a line of text with the file name and page
                        ' number, not the PDF's content.
                        e.Graphics.DrawString(document.DocumentName & " - page " & printed, Font, Brushes.Black, e.MarginBounds)
                        e.HasMorePages = printed < last
                    End Sub
                Try
                    document.Print()
                Catch ex As InvalidPrinterException
                    MessageBox.Show(ex.Message, "PDF Viewer")
                End Try
            End Using
        End Using
    End Sub

    Private Sub ShowState()
        Text = If(fileName Is Nothing, "no document", IO.Path.GetFileName(fileName) & ": page " & page & " of " & pageCount) & vbCrLf &
            "shows: " & String.Join(", ", bars.Where(Function(bar) Not switchedOff.Contains(bar))) & vbCrLf &
            "off: " & String.Join(", ", switchedOff.Except(bars)) & If(readOnlyDocument, vbCrLf & "read only", "")
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        e.Graphics.Clear(Color.White)
        e.Graphics.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
        e.Graphics.DrawString(Text, Font, Brushes.Black, 8, 8)
    End Sub
End Class
