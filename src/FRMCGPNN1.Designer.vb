<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRMCGPNN1
    Inherits SytaVan.FRM__CHIL

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents cmdOk As NTSButton
    Public WithEvents cmdAnnulla As NTSButton
    Public WithEvents edDescr1 As NTSTextBoxStr
    Public WithEvents edDescr2 As NTSTextBoxStr
    Public WithEvents edDescr3 As NTSTextBoxStr
    Public WithEvents edDescr4 As NTSTextBoxStr
    Public WithEvents edDescr5 As NTSTextBoxStr
    Public WithEvents edDescr6 As NTSTextBoxStr
    Public WithEvents edDescr7 As NTSTextBoxStr
    Public WithEvents edDescr8 As NTSTextBoxStr
    Public WithEvents NtsPanel1 As NTSPanel

    'NOTA: la procedura che segue è richiesta da Windows Form Designer
    'Può essere modificata per mezzo di Windows Form Designer.  
    'Non utilizzare l'editor del codice per effettuare le modifiche.
    Public Overridable Sub InitializeComponent()
        Me.cmdOk = New SytaVan.NTSButton
        Me.cmdAnnulla = New SytaVan.NTSButton
        Me.edDescr1 = New SytaVan.NTSTextBoxStr
        Me.edDescr2 = New SytaVan.NTSTextBoxStr
        Me.edDescr3 = New SytaVan.NTSTextBoxStr
        Me.edDescr4 = New SytaVan.NTSTextBoxStr
        Me.edDescr5 = New SytaVan.NTSTextBoxStr
        Me.edDescr6 = New SytaVan.NTSTextBoxStr
        Me.edDescr7 = New SytaVan.NTSTextBoxStr
        Me.edDescr8 = New SytaVan.NTSTextBoxStr
        Me.NtsPanel1 = New SytaVan.NTSPanel
        CType(Me.edDescr1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDescr2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDescr3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDescr4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDescr5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDescr6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDescr7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edDescr8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NtsPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NtsPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(333, 6)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(76, 23)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "&Ok"
        '
        'cmdAnnulla
        '
        Me.cmdAnnulla.Location = New System.Drawing.Point(333, 41)
        Me.cmdAnnulla.Name = "cmdAnnulla"
        Me.cmdAnnulla.Size = New System.Drawing.Size(76, 23)
        Me.cmdAnnulla.TabIndex = 1
        Me.cmdAnnulla.Text = "&Annulla"
        '
        'edDescr1
        '
        Me.edDescr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDescr1.Location = New System.Drawing.Point(0, 3)
        Me.edDescr1.Name = "edDescr1"
        Me.edDescr1.NTSDbField = ""
        Me.edDescr1.NTSForzaVisZoom = False
        Me.edDescr1.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDescr1.Properties.Appearance.Options.UseBackColor = True
        Me.edDescr1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDescr1.Properties.MaxLength = 65536
        Me.edDescr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDescr1.Size = New System.Drawing.Size(324, 20)
        Me.edDescr1.TabIndex = 2
        '
        'edDescr2
        '
        Me.edDescr2.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDescr2.Location = New System.Drawing.Point(0, 29)
        Me.edDescr2.Name = "edDescr2"
        Me.edDescr2.NTSDbField = ""
        Me.edDescr2.NTSForzaVisZoom = False
        Me.edDescr2.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDescr2.Properties.Appearance.Options.UseBackColor = True
        Me.edDescr2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDescr2.Properties.MaxLength = 65536
        Me.edDescr2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDescr2.Size = New System.Drawing.Size(324, 20)
        Me.edDescr2.TabIndex = 3
        '
        'edDescr3
        '
        Me.edDescr3.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDescr3.Location = New System.Drawing.Point(0, 55)
        Me.edDescr3.Name = "edDescr3"
        Me.edDescr3.NTSDbField = ""
        Me.edDescr3.NTSForzaVisZoom = False
        Me.edDescr3.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDescr3.Properties.Appearance.Options.UseBackColor = True
        Me.edDescr3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDescr3.Properties.MaxLength = 65536
        Me.edDescr3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDescr3.Size = New System.Drawing.Size(324, 20)
        Me.edDescr3.TabIndex = 4
        '
        'edDescr4
        '
        Me.edDescr4.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDescr4.Location = New System.Drawing.Point(0, 81)
        Me.edDescr4.Name = "edDescr4"
        Me.edDescr4.NTSDbField = ""
        Me.edDescr4.NTSForzaVisZoom = False
        Me.edDescr4.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDescr4.Properties.Appearance.Options.UseBackColor = True
        Me.edDescr4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDescr4.Properties.MaxLength = 65536
        Me.edDescr4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDescr4.Size = New System.Drawing.Size(324, 20)
        Me.edDescr4.TabIndex = 5
        '
        'edDescr5
        '
        Me.edDescr5.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDescr5.Location = New System.Drawing.Point(0, 107)
        Me.edDescr5.Name = "edDescr5"
        Me.edDescr5.NTSDbField = ""
        Me.edDescr5.NTSForzaVisZoom = False
        Me.edDescr5.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDescr5.Properties.Appearance.Options.UseBackColor = True
        Me.edDescr5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDescr5.Properties.MaxLength = 65536
        Me.edDescr5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDescr5.Size = New System.Drawing.Size(324, 20)
        Me.edDescr5.TabIndex = 6
        '
        'edDescr6
        '
        Me.edDescr6.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDescr6.Location = New System.Drawing.Point(0, 133)
        Me.edDescr6.Name = "edDescr6"
        Me.edDescr6.NTSDbField = ""
        Me.edDescr6.NTSForzaVisZoom = False
        Me.edDescr6.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDescr6.Properties.Appearance.Options.UseBackColor = True
        Me.edDescr6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDescr6.Properties.MaxLength = 65536
        Me.edDescr6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDescr6.Size = New System.Drawing.Size(324, 20)
        Me.edDescr6.TabIndex = 7
        '
        'edDescr7
        '
        Me.edDescr7.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDescr7.Location = New System.Drawing.Point(0, 159)
        Me.edDescr7.Name = "edDescr7"
        Me.edDescr7.NTSDbField = ""
        Me.edDescr7.NTSForzaVisZoom = False
        Me.edDescr7.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDescr7.Properties.Appearance.Options.UseBackColor = True
        Me.edDescr7.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDescr7.Properties.MaxLength = 65536
        Me.edDescr7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDescr7.Size = New System.Drawing.Size(324, 20)
        Me.edDescr7.TabIndex = 8
        '
        'edDescr8
        '
        Me.edDescr8.Cursor = System.Windows.Forms.Cursors.Default
        Me.edDescr8.Location = New System.Drawing.Point(0, 185)
        Me.edDescr8.Name = "edDescr8"
        Me.edDescr8.NTSDbField = ""
        Me.edDescr8.NTSForzaVisZoom = False
        Me.edDescr8.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.edDescr8.Properties.Appearance.Options.UseBackColor = True
        Me.edDescr8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.edDescr8.Properties.MaxLength = 65536
        Me.edDescr8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.edDescr8.Size = New System.Drawing.Size(324, 20)
        Me.edDescr8.TabIndex = 9
        '
        'NtsPanel1
        '
        Me.NtsPanel1.AllowDrop = True
        Me.NtsPanel1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.NtsPanel1.Appearance.Options.UseBackColor = True
        Me.NtsPanel1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.NtsPanel1.Controls.Add(Me.edDescr1)
        Me.NtsPanel1.Controls.Add(Me.edDescr8)
        Me.NtsPanel1.Controls.Add(Me.edDescr2)
        Me.NtsPanel1.Controls.Add(Me.edDescr7)
        Me.NtsPanel1.Controls.Add(Me.edDescr3)
        Me.NtsPanel1.Controls.Add(Me.edDescr6)
        Me.NtsPanel1.Controls.Add(Me.edDescr4)
        Me.NtsPanel1.Controls.Add(Me.edDescr5)
        Me.NtsPanel1.Location = New System.Drawing.Point(3, 3)
        Me.NtsPanel1.Name = "NtsPanel1"
        Me.NtsPanel1.Size = New System.Drawing.Size(324, 212)
        Me.NtsPanel1.TabIndex = 10
        Me.NtsPanel1.Text = "NtsPanel1"
        '
        'FRMCGPNN1
        '
        Me.ClientSize = New System.Drawing.Size(413, 214)
        Me.Controls.Add(Me.NtsPanel1)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FRMCGPNN1"
        Me.Text = "Ulteriore descrizione registraz. contabile"
        CType(Me.edDescr1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDescr2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDescr3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDescr4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDescr5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDescr6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDescr7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edDescr8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NtsPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NtsPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
