
' Designer-side part of a Windows Forms form: it declares the check boxes, date pickers, labels,
' menu items and button the form uses, plus two form-level fields, and calls InitializeComponent
' when the form is constructed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Fakturos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' Disposing is False when the call comes from finalization, so the component container
            ' is released only on an explicit Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CheckRodytiArchyvuotas As CheckBox
    Friend WithEvents ArchyvuotiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckRodytiTikArchyvuotas As CheckBox
    Friend WithEvents CheckRodytiTikIsankstines As CheckBox
    Friend WithEvents CheckIssaugotiPirkejaIDb As CheckBox
    Friend WithEvents SiųstiElPaštuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblVisoFakturu As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents DateFakturosNuo As DateTimePicker
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents DateFakturosIki As DateTimePicker
    Friend WithEvents Label17 As Label
    Friend WithEvents CheckRodytiLaikotarpyje As CheckBox
    Friend WithEvents lblVisoSumabePvm As Label
    Friend WithEvents Label18 As Label

    Dim senaSerija As String = ""

    ''' <summary>
    ''' This is declared without New, so it holds Nothing until it is assigned.
    ''' </summary>
    Dim pasirinktiBankaiArrList As ArrayList

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
