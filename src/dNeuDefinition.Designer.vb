Imports Microsoft.VisualBasic.CompilerServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dNeuDefinition
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dNeuDefinition))
        Me.bCancle = New System.Windows.Forms.Button()
        Me.bOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gcbGewerk = New ELDATIA.Config.ucCombobox()
        Me.SuspendLayout()
        '
        'bCancle
        '
        Me.bCancle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancle.Location = New System.Drawing.Point(437, 51)
        Me.bCancle.Name = "bCancle"
        Me.bCancle.Size = New System.Drawing.Size(75, 23)
        Me.bCancle.TabIndex = 1
        Me.bCancle.Text = "Abbrechen"
        Me.bCancle.UseVisualStyleBackColor = True
        '
        'bOK
        '
        Me.bOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bOK.Location = New System.Drawing.Point(356, 51)
        Me.bOK.Name = "bOK"
        Me.bOK.Size = New System.Drawing.Size(75, 23)
        Me.bOK.TabIndex = 1
        Me.bOK.Text = "OK"
        Me.bOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Gewerk"
        '
        'gcbGewerk
        '
        Me.gcbGewerk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gcbGewerk.BackColor = System.Drawing.Color.Transparent
        Me.gcbGewerk.ComboboxType = ELDATIA.Config.ucCombobox.Type.Gewerk
        Me.gcbGewerk.DataSource = Nothing
        Me.gcbGewerk.DisplayMember = "Display"
        Me.gcbGewerk.FlatStlye = System.Windows.Forms.FlatStyle.Standard
        Me.gcbGewerk.Location = New System.Drawing.Point(62, 12)
        Me.gcbGewerk.Name = "gcbGewerk"
        Me.gcbGewerk.SelectedIndex = -1
        Me.gcbGewerk.SelectedValue = Nothing
        Me.gcbGewerk.Size = New System.Drawing.Size(450, 21)
        Me.gcbGewerk.TabIndex = 3
        Me.gcbGewerk.ValueMember = "Gewerk_ID"
        '
        'dNeuDefinition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 86)
        Me.ControlBox = False
        Me.Controls.Add(Me.gcbGewerk)
        Me.Controls.Add(Me.bOK)
        Me.Controls.Add(Me.bCancle)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(540, 125)
        Me.Name = "dNeuDefinition"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Neues Gewerk"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bCancle As Button
    Friend WithEvents bOK As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents gcbGewerk As ucCombobox
End Class
