''' <summary>
''' Connects the buttons on this form to a hosted PDF viewer control. Each click handler forwards
''' one action to AxPDFViewer1: loading a file picked in an open dialog, closing it, moving between
''' pages, printing, showing or hiding the toolbar, scrollbar and title bar, and turning off context
''' menus and hotkeys. The handlers keep no state of their own beyond the control itself, so they
''' can be clicked in any order. Page and print actions work on whatever document the control holds
''' at the time.
''' </summary>
Public Class Form1

    Private Sub LoadPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadPDF.Click
        ' The dialog is set up again on every click. FilterIndex is 1-based, so 1 picks the PDF
        ' entry as the default filter.
        With OpenFileDialog1
            .DefaultExt = "pdf"
            .Filter = "PDF File Formats (*.pdf)|*.pdf|All Files (*.*) | *.* ||"
            .FilterIndex = 1
        End With

        ' LoadFile is called only on an OK result. Cancelling leaves the document already shown in
        ' the viewer untouched.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            AxPDFViewer1.LoadFile(OpenFileDialog1.FileName)
        End If

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub PDFInstalled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFInstalled.Click
        ' The message depends on the control's check. The Yes/No answer is not read, so either
        ' button just closes the box.
        If AxPDFViewer1.AdobeReaderIsInstalled Then
            MsgBox("Ok. Your computer has installed the Adobe Reader", vbYesNo)
        Else
            MsgBox("Please installed the Adobe PDF Reader before using the component.", vbYesNo)
        End If
    End Sub

    Private Sub ShowToolbars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolbars.Click
        ' Each click reads the control's current value instead of a stored flag. Visible becomes
        ' hidden and hidden becomes visible, and the toggle stays in step even if the property
        ' changes elsewhere.
        If AxPDFViewer1.Toolbars = True Then
            AxPDFViewer1.Toolbars = False
        Else
            AxPDFViewer1.Toolbars = True
        End If
    End Sub

    Private Sub ShowScrollbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowScrollbar.Click
        ' Same flip pattern as the toolbar toggle, applied to the scrollbar.
        If AxPDFViewer1.Scrollbar = True Then
            AxPDFViewer1.Scrollbar = False
        Else
            AxPDFViewer1.Scrollbar = True
        End If
    End Sub

    Private Sub ShowTitlebar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowTitlebar.Click
        ' Same flip pattern, applied to the title bar.
        If AxPDFViewer1.Titlebar = True Then
            AxPDFViewer1.Titlebar = False
        Else
            AxPDFViewer1.Titlebar = True
        End If
    End Sub

    Private Sub CloseDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseDoc.Click
        AxPDFViewer1.Clear()
    End Sub


    Private Sub AboutPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutPDF.Click
        AxPDFViewer1.AboutPDFViewer()
    End Sub

    Private Sub First_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles First.Click
        AxPDFViewer1.GotoFirstPage()
    End Sub

    Private Sub Prev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Prev.Click
        AxPDFViewer1.GotoPreviousPage()
    End Sub

    Private Sub NextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextPage.Click
        AxPDFViewer1.GotoNextPage()
    End Sub

    Private Sub LastPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastPage.Click
        AxPDFViewer1.GotoLastPage()
    End Sub

    Private Sub PrintOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintOut.Click
        AxPDFViewer1.PrintWithDialog()
    End Sub

    Private Sub DisableToolbarMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableToolbarMenu.Click
        ' Passing True turns the menu off. No handler on this form passes False, so once disabled
        ' it stays off for this control instance.
        AxPDFViewer1.DisableToolbarRightClickMenu(True)
    End Sub

    Private Sub DisableViewMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableViewMenu.Click
        AxPDFViewer1.DisableViewRightClickMenu(True)
    End Sub

    Private Sub DisableCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableCopy.Click
        ' Disables only the copy hotkey. DisableHotkeys also sets read-only mode and disables the
        ' other hotkeys.
        AxPDFViewer1.DisableHotKeyCopy()
    End Sub

    Private Sub DisablePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisablePrint.Click
        AxPDFViewer1.DisableHotKeyPrint()
    End Sub

    Private Sub DisableHotkeys_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableHotkeys.Click
        ' Read-only mode is set first, then each listed hotkey is disabled in turn. The copy and
        ' print calls repeat what the DisableCopy and DisablePrint handlers do.
        AxPDFViewer1.SetReadOnly()
        AxPDFViewer1.DisableHotKeyCopy()
        AxPDFViewer1.DisableHotKeyPrint()
        AxPDFViewer1.DisableHotKeySave()
        AxPDFViewer1.DisableHotKeySearch()
        AxPDFViewer1.DisableHotKeyShowBookMarks()
        AxPDFViewer1.DisableHotKeyShowThumnails()
        AxPDFViewer1.DisableHotKeyShowToolbars()
    End Sub
End Class
