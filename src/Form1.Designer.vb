<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.AxPDFViewer1 = New AxPDFViewerLib.AxPDFViewer
        Me.LoadPDF = New System.Windows.Forms.Button
        Me.PDFInstalled = New System.Windows.Forms.Button
        Me.ShowToolbars = New System.Windows.Forms.Button
        Me.ShowScrollbar = New System.Windows.Forms.Button
        Me.ShowTitlebar = New System.Windows.Forms.Button
        Me.CloseDoc = New System.Windows.Forms.Button
        Me.AboutPDF = New System.Windows.Forms.Button
        Me.First = New System.Windows.Forms.Button
        Me.Prev = New System.Windows.Forms.Button
        Me.NextPage = New System.Windows.Forms.Button
        Me.LastPage = New System.Windows.Forms.Button
        Me.PrintOut = New System.Windows.Forms.Button
        Me.DisableToolbarMenu = New System.Windows.Forms.Button
        Me.DisableViewMenu = New System.Windows.Forms.Button
        Me.DisableCopy = New System.Windows.Forms.Button
        Me.DisablePrint = New System.Windows.Forms.Button
        Me.DisableHotkeys = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.AxPDFViewer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxPDFViewer1
        '
        Me.AxPDFViewer1.Enabled = True
        Me.AxPDFViewer1.Location = New System.Drawing.Point(13, 72)
        Me.AxPDFViewer1.Name = "AxPDFViewer1"
        Me.AxPDFViewer1.OcxState = CType(resources.GetObject("AxPDFViewer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxPDFViewer1.Size = New System.Drawing.Size(887, 427)
        Me.AxPDFViewer1.TabIndex = 0
        '
        'LoadPDF
        '
        Me.LoadPDF.Location = New System.Drawing.Point(183, 7)
        Me.LoadPDF.Name = "LoadPDF"
        Me.LoadPDF.Size = New System.Drawing.Size(76, 23)
        Me.LoadPDF.TabIndex = 1
        Me.LoadPDF.Text = "Load PDF"
        Me.LoadPDF.UseVisualStyleBackColor = True
        '
        'PDFInstalled
        '
        Me.PDFInstalled.Location = New System.Drawing.Point(13, 7)
        Me.PDFInstalled.Name = "PDFInstalled"
        Me.PDFInstalled.Size = New System.Drawing.Size(164, 23)
        Me.PDFInstalled.TabIndex = 2
        Me.PDFInstalled.Text = "Is PDF Reader Installed"
        Me.PDFInstalled.UseVisualStyleBackColor = True
        '
        'ShowToolbars
        '
        Me.ShowToolbars.Location = New System.Drawing.Point(265, 7)
        Me.ShowToolbars.Name = "ShowToolbars"
        Me.ShowToolbars.Size = New System.Drawing.Size(143, 23)
        Me.ShowToolbars.TabIndex = 3
        Me.ShowToolbars.Text = "Show/Hide Toolbars"
        Me.ShowToolbars.UseVisualStyleBackColor = True
        '
        'ShowScrollbar
        '
        Me.ShowScrollbar.Location = New System.Drawing.Point(414, 7)
        Me.ShowScrollbar.Name = "ShowScrollbar"
        Me.ShowScrollbar.Size = New System.Drawing.Size(143, 23)
        Me.ShowScrollbar.TabIndex = 4
        Me.ShowScrollbar.Text = "Show/Hide Scrollbar"
        Me.ShowScrollbar.UseVisualStyleBackColor = True
        '
        'ShowTitlebar
        '
        Me.ShowTitlebar.Location = New System.Drawing.Point(563, 7)
        Me.ShowTitlebar.Name = "ShowTitlebar"
        Me.ShowTitlebar.Size = New System.Drawing.Size(143, 23)
        Me.ShowTitlebar.TabIndex = 5
        Me.ShowTitlebar.Text = "Show/Hide Titlebar"
        Me.ShowTitlebar.UseVisualStyleBackColor = True
        '
        'CloseDoc
        '
        Me.CloseDoc.Location = New System.Drawing.Point(741, 7)
        Me.CloseDoc.Name = "CloseDoc"
        Me.CloseDoc.Size = New System.Drawing.Size(75, 23)
        Me.CloseDoc.TabIndex = 6
        Me.CloseDoc.Text = "Close"
        Me.CloseDoc.UseVisualStyleBackColor = True
        '
        'AboutPDF
        '
        Me.AboutPDF.Location = New System.Drawing.Point(825, 7)
        Me.AboutPDF.Name = "AboutPDF"
        Me.AboutPDF.Size = New System.Drawing.Size(75, 23)
        Me.AboutPDF.TabIndex = 7
        Me.AboutPDF.Text = "About"
        Me.AboutPDF.UseVisualStyleBackColor = True
        '
        'First
        '
        Me.First.Location = New System.Drawing.Point(13, 36)
        Me.First.Name = "First"
        Me.First.Size = New System.Drawing.Size(27, 23)
        Me.First.TabIndex = 8
        Me.First.Text = "<<"
        Me.First.UseVisualStyleBackColor = True
        '
        'Prev
        '
        Me.Prev.Location = New System.Drawing.Point(46, 36)
        Me.Prev.Name = "Prev"
        Me.Prev.Size = New System.Drawing.Size(27, 23)
        Me.Prev.TabIndex = 9
        Me.Prev.Text = "<"
        Me.Prev.UseVisualStyleBackColor = True
        '
        'NextPage
        '
        Me.NextPage.Location = New System.Drawing.Point(79, 36)
        Me.NextPage.Name = "NextPage"
        Me.NextPage.Size = New System.Drawing.Size(27, 23)
        Me.NextPage.TabIndex = 10
        Me.NextPage.Text = ">"
        Me.NextPage.UseVisualStyleBackColor = True
        '
        'LastPage
        '
        Me.LastPage.Location = New System.Drawing.Point(112, 36)
        Me.LastPage.Name = "LastPage"
        Me.LastPage.Size = New System.Drawing.Size(27, 23)
        Me.LastPage.TabIndex = 11
        Me.LastPage.Text = ">>"
        Me.LastPage.UseVisualStyleBackColor = True
        '
        'PrintOut
        '
        Me.PrintOut.Location = New System.Drawing.Point(145, 36)
        Me.PrintOut.Name = "PrintOut"
        Me.PrintOut.Size = New System.Drawing.Size(75, 23)
        Me.PrintOut.TabIndex = 12
        Me.PrintOut.Text = "Print Out"
        Me.PrintOut.UseVisualStyleBackColor = True
        '
        'DisableToolbarMenu
        '
        Me.DisableToolbarMenu.Location = New System.Drawing.Point(226, 36)
        Me.DisableToolbarMenu.Name = "DisableToolbarMenu"
        Me.DisableToolbarMenu.Size = New System.Drawing.Size(182, 23)
        Me.DisableToolbarMenu.TabIndex = 13
        Me.DisableToolbarMenu.Text = "Disable Toolbar Right Menu"
        Me.DisableToolbarMenu.UseVisualStyleBackColor = True
        '
        'DisableViewMenu
        '
        Me.DisableViewMenu.Location = New System.Drawing.Point(414, 36)
        Me.DisableViewMenu.Name = "DisableViewMenu"
        Me.DisableViewMenu.Size = New System.Drawing.Size(163, 23)
        Me.DisableViewMenu.TabIndex = 14
        Me.DisableViewMenu.Text = "Disable View Right Menu"
        Me.DisableViewMenu.UseVisualStyleBackColor = True
        '
        'DisableCopy
        '
        Me.DisableCopy.Location = New System.Drawing.Point(583, 36)
        Me.DisableCopy.Name = "DisableCopy"
        Me.DisableCopy.Size = New System.Drawing.Size(93, 23)
        Me.DisableCopy.TabIndex = 15
        Me.DisableCopy.Text = "Disable Copy"
        Me.DisableCopy.UseVisualStyleBackColor = True
        '
        'DisablePrint
        '
        Me.DisablePrint.Location = New System.Drawing.Point(682, 36)
        Me.DisablePrint.Name = "DisablePrint"
        Me.DisablePrint.Size = New System.Drawing.Size(93, 23)
        Me.DisablePrint.TabIndex = 16
        Me.DisablePrint.Text = "Disable Print"
        Me.DisablePrint.UseVisualStyleBackColor = True
        '
        'DisableHotkeys
        '
        Me.DisableHotkeys.Location = New System.Drawing.Point(781, 36)
        Me.DisableHotkeys.Name = "DisableHotkeys"
        Me.DisableHotkeys.Size = New System.Drawing.Size(119, 23)
        Me.DisableHotkeys.TabIndex = 17
        Me.DisableHotkeys.Text = "Disable Hotkeys"
        Me.DisableHotkeys.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(910, 511)
        Me.Controls.Add(Me.DisableHotkeys)
        Me.Controls.Add(Me.DisablePrint)
        Me.Controls.Add(Me.DisableCopy)
        Me.Controls.Add(Me.DisableViewMenu)
        Me.Controls.Add(Me.DisableToolbarMenu)
        Me.Controls.Add(Me.PrintOut)
        Me.Controls.Add(Me.LastPage)
        Me.Controls.Add(Me.NextPage)
        Me.Controls.Add(Me.Prev)
        Me.Controls.Add(Me.First)
        Me.Controls.Add(Me.AboutPDF)
        Me.Controls.Add(Me.CloseDoc)
        Me.Controls.Add(Me.ShowTitlebar)
        Me.Controls.Add(Me.ShowScrollbar)
        Me.Controls.Add(Me.ShowToolbars)
        Me.Controls.Add(Me.PDFInstalled)
        Me.Controls.Add(Me.LoadPDF)
        Me.Controls.Add(Me.AxPDFViewer1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.AxPDFViewer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxPDFViewer1 As AxPDFViewerLib.AxPDFViewer
    Friend WithEvents LoadPDF As System.Windows.Forms.Button
    Friend WithEvents PDFInstalled As System.Windows.Forms.Button
    Friend WithEvents ShowToolbars As System.Windows.Forms.Button
    Friend WithEvents ShowScrollbar As System.Windows.Forms.Button
    Friend WithEvents ShowTitlebar As System.Windows.Forms.Button
    Friend WithEvents CloseDoc As System.Windows.Forms.Button
    Friend WithEvents AboutPDF As System.Windows.Forms.Button
    Friend WithEvents First As System.Windows.Forms.Button
    Friend WithEvents Prev As System.Windows.Forms.Button
    Friend WithEvents NextPage As System.Windows.Forms.Button
    Friend WithEvents LastPage As System.Windows.Forms.Button
    Friend WithEvents PrintOut As System.Windows.Forms.Button
    Friend WithEvents DisableToolbarMenu As System.Windows.Forms.Button
    Friend WithEvents DisableViewMenu As System.Windows.Forms.Button
    Friend WithEvents DisableCopy As System.Windows.Forms.Button
    Friend WithEvents DisablePrint As System.Windows.Forms.Button
    Friend WithEvents DisableHotkeys As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
