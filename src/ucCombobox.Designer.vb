<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCombobox
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.cbCombobox = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'cbCombobox
        '
        Me.cbCombobox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbCombobox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCombobox.FormattingEnabled = True
        Me.cbCombobox.Location = New System.Drawing.Point(0, 0)
        Me.cbCombobox.Margin = New System.Windows.Forms.Padding(0)
        Me.cbCombobox.Name = "cbCombobox"
        Me.cbCombobox.Size = New System.Drawing.Size(379, 21)
        Me.cbCombobox.TabIndex = 0
        '
        'ucCombobox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.cbCombobox)
        Me.Name = "ucCombobox"
        Me.Size = New System.Drawing.Size(379, 21)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cbCombobox As ComboBox
End Class
