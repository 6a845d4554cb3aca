<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRicette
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormRicette))
        Me.DataGridViewMod = New System.Windows.Forms.DataGridView()
        Me.ButtonSaveRecipt = New System.Windows.Forms.Button()
        Me.TextBoxInsCod = New System.Windows.Forms.TextBox()
        Me.LabelInsCod = New System.Windows.Forms.Label()
        Me.LabelInsDesc = New System.Windows.Forms.Label()
        Me.TextBoxInsDesc = New System.Windows.Forms.TextBox()
        Me.LabelInsCoreH = New System.Windows.Forms.Label()
        Me.TextBoxInsCoreH = New System.Windows.Forms.TextBox()
        Me.LabelInsCoreW = New System.Windows.Forms.Label()
        Me.TextBoxInsCoreW = New System.Windows.Forms.TextBox()
        Me.ComboBoxInsJoint = New System.Windows.Forms.ComboBox()
        Me.LabelInsJoint = New System.Windows.Forms.Label()
        Me.LabelInsAux1 = New System.Windows.Forms.Label()
        Me.TextBoxInsAux1 = New System.Windows.Forms.TextBox()
        Me.LabelInsAux2 = New System.Windows.Forms.Label()
        Me.TextBoxInsAux2 = New System.Windows.Forms.TextBox()
        Me.LabelInsAux4 = New System.Windows.Forms.Label()
        Me.TextBoxInsAux4 = New System.Windows.Forms.TextBox()
        Me.LabelInsAux3 = New System.Windows.Forms.Label()
        Me.TextBoxInsAux3 = New System.Windows.Forms.TextBox()
        Me.ButtonCloseFormRecipt = New System.Windows.Forms.Button()
        Me.ButtonDeleteRecipt = New System.Windows.Forms.Button()
        CType(Me.DataGridViewMod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewMod
        '
        Me.DataGridViewMod.AllowUserToAddRows = False
        Me.DataGridViewMod.AllowUserToDeleteRows = False
        Me.DataGridViewMod.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewMod.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridViewMod.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewMod.Location = New System.Drawing.Point(12, 12)
        Me.DataGridViewMod.Name = "DataGridViewMod"
        Me.DataGridViewMod.ReadOnly = True
        Me.DataGridViewMod.Size = New System.Drawing.Size(760, 372)
        Me.DataGridViewMod.TabIndex = 0
        '
        'ButtonSaveRecipt
        '
        Me.ButtonSaveRecipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonSaveRecipt.Location = New System.Drawing.Point(647, 390)
        Me.ButtonSaveRecipt.Name = "ButtonSaveRecipt"
        Me.ButtonSaveRecipt.Size = New System.Drawing.Size(125, 45)
        Me.ButtonSaveRecipt.TabIndex = 1
        Me.ButtonSaveRecipt.Text = "Salva"
        Me.ButtonSaveRecipt.UseVisualStyleBackColor = True
        '
        'TextBoxInsCod
        '
        Me.TextBoxInsCod.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxInsCod.Location = New System.Drawing.Point(12, 415)
        Me.TextBoxInsCod.MaxLength = 3
        Me.TextBoxInsCod.Name = "TextBoxInsCod"
        Me.TextBoxInsCod.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxInsCod.TabIndex = 3
        Me.TextBoxInsCod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelInsCod
        '
        Me.LabelInsCod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInsCod.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInsCod.Location = New System.Drawing.Point(8, 387)
        Me.LabelInsCod.Name = "LabelInsCod"
        Me.LabelInsCod.Size = New System.Drawing.Size(81, 25)
        Me.LabelInsCod.TabIndex = 39
        Me.LabelInsCod.Text = "Codice:"
        Me.LabelInsCod.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'LabelInsDesc
        '
        Me.LabelInsDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInsDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInsDesc.Location = New System.Drawing.Point(114, 387)
        Me.LabelInsDesc.Name = "LabelInsDesc"
        Me.LabelInsDesc.Size = New System.Drawing.Size(141, 25)
        Me.LabelInsDesc.TabIndex = 41
        Me.LabelInsDesc.Text = "Descrizione:"
        Me.LabelInsDesc.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBoxInsDesc
        '
        Me.TextBoxInsDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxInsDesc.Location = New System.Drawing.Point(118, 415)
        Me.TextBoxInsDesc.MaxLength = 20
        Me.TextBoxInsDesc.Name = "TextBoxInsDesc"
        Me.TextBoxInsDesc.Size = New System.Drawing.Size(216, 26)
        Me.TextBoxInsDesc.TabIndex = 40
        '
        'LabelInsCoreH
        '
        Me.LabelInsCoreH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInsCoreH.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInsCoreH.Location = New System.Drawing.Point(336, 387)
        Me.LabelInsCoreH.Name = "LabelInsCoreH"
        Me.LabelInsCoreH.Size = New System.Drawing.Size(81, 25)
        Me.LabelInsCoreH.TabIndex = 43
        Me.LabelInsCoreH.Text = "Core H:"
        Me.LabelInsCoreH.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBoxInsCoreH
        '
        Me.TextBoxInsCoreH.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxInsCoreH.Location = New System.Drawing.Point(340, 415)
        Me.TextBoxInsCoreH.MaxLength = 5
        Me.TextBoxInsCoreH.Name = "TextBoxInsCoreH"
        Me.TextBoxInsCoreH.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxInsCoreH.TabIndex = 42
        Me.TextBoxInsCoreH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelInsCoreW
        '
        Me.LabelInsCoreW.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInsCoreW.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInsCoreW.Location = New System.Drawing.Point(336, 442)
        Me.LabelInsCoreW.Name = "LabelInsCoreW"
        Me.LabelInsCoreW.Size = New System.Drawing.Size(81, 25)
        Me.LabelInsCoreW.TabIndex = 45
        Me.LabelInsCoreW.Text = "Core W:"
        Me.LabelInsCoreW.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBoxInsCoreW
        '
        Me.TextBoxInsCoreW.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxInsCoreW.Location = New System.Drawing.Point(340, 470)
        Me.TextBoxInsCoreW.MaxLength = 5
        Me.TextBoxInsCoreW.Name = "TextBoxInsCoreW"
        Me.TextBoxInsCoreW.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxInsCoreW.TabIndex = 44
        Me.TextBoxInsCoreW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBoxInsJoint
        '
        Me.ComboBoxInsJoint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxInsJoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ComboBoxInsJoint.FormattingEnabled = True
        Me.ComboBoxInsJoint.Location = New System.Drawing.Point(446, 415)
        Me.ComboBoxInsJoint.MaxLength = 10
        Me.ComboBoxInsJoint.Name = "ComboBoxInsJoint"
        Me.ComboBoxInsJoint.Size = New System.Drawing.Size(160, 28)
        Me.ComboBoxInsJoint.TabIndex = 46
        '
        'LabelInsJoint
        '
        Me.LabelInsJoint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInsJoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInsJoint.Location = New System.Drawing.Point(442, 387)
        Me.LabelInsJoint.Name = "LabelInsJoint"
        Me.LabelInsJoint.Size = New System.Drawing.Size(81, 25)
        Me.LabelInsJoint.TabIndex = 47
        Me.LabelInsJoint.Text = "Joint:"
        Me.LabelInsJoint.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'LabelInsAux1
        '
        Me.LabelInsAux1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInsAux1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInsAux1.Location = New System.Drawing.Point(8, 442)
        Me.LabelInsAux1.Name = "LabelInsAux1"
        Me.LabelInsAux1.Size = New System.Drawing.Size(81, 25)
        Me.LabelInsAux1.TabIndex = 49
        Me.LabelInsAux1.Text = "Aux 1:"
        Me.LabelInsAux1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBoxInsAux1
        '
        Me.TextBoxInsAux1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxInsAux1.Location = New System.Drawing.Point(12, 470)
        Me.TextBoxInsAux1.MaxLength = 4
        Me.TextBoxInsAux1.Name = "TextBoxInsAux1"
        Me.TextBoxInsAux1.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxInsAux1.TabIndex = 48
        Me.TextBoxInsAux1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelInsAux2
        '
        Me.LabelInsAux2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInsAux2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInsAux2.Location = New System.Drawing.Point(114, 442)
        Me.LabelInsAux2.Name = "LabelInsAux2"
        Me.LabelInsAux2.Size = New System.Drawing.Size(81, 25)
        Me.LabelInsAux2.TabIndex = 51
        Me.LabelInsAux2.Text = "Aux 2:"
        Me.LabelInsAux2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBoxInsAux2
        '
        Me.TextBoxInsAux2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxInsAux2.Location = New System.Drawing.Point(118, 470)
        Me.TextBoxInsAux2.MaxLength = 4
        Me.TextBoxInsAux2.Name = "TextBoxInsAux2"
        Me.TextBoxInsAux2.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxInsAux2.TabIndex = 50
        Me.TextBoxInsAux2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelInsAux4
        '
        Me.LabelInsAux4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInsAux4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInsAux4.Location = New System.Drawing.Point(114, 497)
        Me.LabelInsAux4.Name = "LabelInsAux4"
        Me.LabelInsAux4.Size = New System.Drawing.Size(81, 25)
        Me.LabelInsAux4.TabIndex = 55
        Me.LabelInsAux4.Text = "Aux 4:"
        Me.LabelInsAux4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBoxInsAux4
        '
        Me.TextBoxInsAux4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxInsAux4.Location = New System.Drawing.Point(118, 525)
        Me.TextBoxInsAux4.MaxLength = 4
        Me.TextBoxInsAux4.Name = "TextBoxInsAux4"
        Me.TextBoxInsAux4.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxInsAux4.TabIndex = 54
        Me.TextBoxInsAux4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelInsAux3
        '
        Me.LabelInsAux3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelInsAux3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelInsAux3.Location = New System.Drawing.Point(8, 497)
        Me.LabelInsAux3.Name = "LabelInsAux3"
        Me.LabelInsAux3.Size = New System.Drawing.Size(81, 25)
        Me.LabelInsAux3.TabIndex = 53
        Me.LabelInsAux3.Text = "Aux 3:"
        Me.LabelInsAux3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TextBoxInsAux3
        '
        Me.TextBoxInsAux3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxInsAux3.Location = New System.Drawing.Point(12, 525)
        Me.TextBoxInsAux3.MaxLength = 4
        Me.TextBoxInsAux3.Name = "TextBoxInsAux3"
        Me.TextBoxInsAux3.Size = New System.Drawing.Size(100, 26)
        Me.TextBoxInsAux3.TabIndex = 52
        Me.TextBoxInsAux3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonCloseFormRecipt
        '
        Me.ButtonCloseFormRecipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonCloseFormRecipt.Location = New System.Drawing.Point(648, 506)
        Me.ButtonCloseFormRecipt.Name = "ButtonCloseFormRecipt"
        Me.ButtonCloseFormRecipt.Size = New System.Drawing.Size(125, 45)
        Me.ButtonCloseFormRecipt.TabIndex = 56
        Me.ButtonCloseFormRecipt.Text = "Chiudi"
        Me.ButtonCloseFormRecipt.UseVisualStyleBackColor = True
        '
        'ButtonDeleteRecipt
        '
        Me.ButtonDeleteRecipt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ButtonDeleteRecipt.Location = New System.Drawing.Point(648, 448)
        Me.ButtonDeleteRecipt.Name = "ButtonDeleteRecipt"
        Me.ButtonDeleteRecipt.Size = New System.Drawing.Size(125, 45)
        Me.ButtonDeleteRecipt.TabIndex = 57
        Me.ButtonDeleteRecipt.Text = "Cancella"
        Me.ButtonDeleteRecipt.UseVisualStyleBackColor = True
        '
        'FormRicette
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.ButtonDeleteRecipt)
        Me.Controls.Add(Me.ButtonCloseFormRecipt)
        Me.Controls.Add(Me.LabelInsAux4)
        Me.Controls.Add(Me.TextBoxInsAux4)
        Me.Controls.Add(Me.LabelInsAux3)
        Me.Controls.Add(Me.TextBoxInsAux3)
        Me.Controls.Add(Me.LabelInsAux2)
        Me.Controls.Add(Me.TextBoxInsAux2)
        Me.Controls.Add(Me.LabelInsAux1)
        Me.Controls.Add(Me.TextBoxInsAux1)
        Me.Controls.Add(Me.LabelInsJoint)
        Me.Controls.Add(Me.ComboBoxInsJoint)
        Me.Controls.Add(Me.LabelInsCoreW)
        Me.Controls.Add(Me.TextBoxInsCoreW)
        Me.Controls.Add(Me.LabelInsCoreH)
        Me.Controls.Add(Me.TextBoxInsCoreH)
        Me.Controls.Add(Me.LabelInsDesc)
        Me.Controls.Add(Me.TextBoxInsDesc)
        Me.Controls.Add(Me.LabelInsCod)
        Me.Controls.Add(Me.TextBoxInsCod)
        Me.Controls.Add(Me.ButtonSaveRecipt)
        Me.Controls.Add(Me.DataGridViewMod)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FormRicette"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ricette"
        CType(Me.DataGridViewMod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridViewMod As DataGridView
    Friend WithEvents ButtonSaveRecipt As Button
    Friend WithEvents TextBoxInsCod As TextBox
    Friend WithEvents LabelInsCod As Label
    Friend WithEvents LabelInsDesc As Label
    Friend WithEvents TextBoxInsDesc As TextBox
    Friend WithEvents LabelInsCoreH As Label
    Friend WithEvents TextBoxInsCoreH As TextBox
    Friend WithEvents LabelInsCoreW As Label
    Friend WithEvents TextBoxInsCoreW As TextBox
    Friend WithEvents ComboBoxInsJoint As ComboBox
    Friend WithEvents LabelInsJoint As Label
    Friend WithEvents LabelInsAux1 As Label
    Friend WithEvents TextBoxInsAux1 As TextBox
    Friend WithEvents LabelInsAux2 As Label
    Friend WithEvents TextBoxInsAux2 As TextBox
    Friend WithEvents LabelInsAux4 As Label
    Friend WithEvents TextBoxInsAux4 As TextBox
    Friend WithEvents LabelInsAux3 As Label
    Friend WithEvents TextBoxInsAux3 As TextBox
    Friend WithEvents ButtonCloseFormRecipt As Button
    Friend WithEvents ButtonDeleteRecipt As Button
End Class
