<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.ComponentModel.DefaultProperty("Name")> _
<System.Drawing.ToolboxBitmap("D:\Dorretra Projects\DotNet08 Projects\Other Net08 Projects & Controls\BraleNor\BraleNor\TextBoxIcon.bmp")> _
Partial Class BraleNor
    Inherits System.Windows.Forms.TextBox

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TT1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'BraleNor
        '
        Me.Size = New System.Drawing.Size(254, 20)
        Me.ResumeLayout(False)
        Me.Mandatory = False
        Me.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.MandatoryColor = System.Drawing.Color.MistyRose
        Me.BackColor = System.Drawing.Color.LightCyan
        Me.Font = New System.Drawing.Font("Segoe Condensed", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdditionalBackKey = BraleNor._AdditionalBackKey.UpperArrow
        Me.AdditionalNextKey = BraleNor._AdditionalNextKey.CarriageReturn
        Me.AllowDecimalSeparator = False
        Me.AllowMinus = False
        Me.AutoSkip = True
        Me.CheckKey = BraleNor._CheckKey.No
        Me.CheckValidation = BraleNor._CheckValidation.No
        Me.DateSeparator = BraleNor._DateSeparator.Slash
        Me.MinLength = 0
        Me.SelectionFocus = True
        Me.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.ForeColor = System.Drawing.Color.DarkMagenta

    End Sub
    Friend WithEvents TT1 As System.Windows.Forms.ToolTip

End Class
