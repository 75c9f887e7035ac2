' Declares the designer half of a Windows Forms dialog: the text boxes, labels, panels and combo
' box it shows, plus the private state that the form's other code reads and sets. The constructor
' builds the controls, and Dispose releases them along with the base form.
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInputPK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent creates it, so this
    ''' call must come before any code touches the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing the component container
        ' throws.
        Try
            ' Managed components are freed only on an explicit Dispose (disposing True), and only
            ' when a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtDok1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDokC As System.Windows.Forms.TextBox
    Friend WithEvents txtDok As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbDok As System.Windows.Forms.Label
    Friend WithEvents lbNoTrx As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDokLain As System.Windows.Forms.TextBox
    Friend WithEvents txtTin As System.Windows.Forms.TextBox
    Friend WithEvents txtNPWP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnTrans1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtDok0 As System.Windows.Forms.TextBox
    Friend WithEvents dokC0 As System.Windows.Forms.TextBox
    Friend WithEvents dokEks1 As System.Windows.Forms.TextBox
    Friend WithEvents dokEks2 As System.Windows.Forms.TextBox
    Friend WithEvents cbDtlTrans As System.Windows.Forms.ComboBox
    Friend WithEvents txtDtlTrans As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label

    Private idFK As String
    Private idPengganti As String 'untuk menampung id faktur pengganti
    Private editMode As Boolean
    Private hasInit As Boolean 'menandakan data pada form sdh siap(true) atw belum(false)
    Private dokEditAwal As String
    Private noDokAwal As String
    ''' <summary>
    ''' Only this field gets an explicit start value; the others begin as Nothing for strings and
    ''' False for booleans until set.
    ''' </summary>
    Private successInputEdit As Boolean = False
End Class
