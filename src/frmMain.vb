' Designer-side half of the main form: it declares the WithEvents control fields that
' InitializeComponent creates, a Dispose override that releases the designer's component
' container, and a few plain state fields. The constructor runs InitializeComponent before
' anything else, so the control fields are populated before the rest of the class uses them.
Imports System.Data.SqlClient
Imports System.Object
Imports System.Windows.Forms.TreeView

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements TELTANORSystem.TELTANORNetBase.ITerminator

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose (disposing True); the
        ' Nothing check covers a form whose container was never created, and the finalizer path
        ' skips this because those objects may already be finalized.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the Form still releases its own handle and child
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these controls' events;
    ''' assigning a new instance to a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents TeltanorCheckBox4 As TELTANORSystem.GUI.Controls.TELTANORCheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TeltanorTextBox15 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TeltanorTextBox16 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents TeltanorTextBox17 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TeltanorTextBox18 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents TeltanorDateTimePicker7 As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TeltanorDateTimePicker8 As TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TeltanorTextBox19 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorTextBox20 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TeltanorTextBox21 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorTextBox22 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorComboBox1 As TELTANORSystem.GUI.Controls.TELTANORComboBox
    Friend WithEvents TeltanorTextBox23 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents TeltanorTextBox24 As TELTANORSystem.GUI.Controls.TELTANORTextBox
    Friend WithEvents tvFinance As System.Windows.Forms.TreeView
    Friend WithEvents imgTree As System.Windows.Forms.ImageList
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlStrpBttnClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlStrpBttnSelect As System.Windows.Forms.ToolStripButton
    Friend WithEvents SelectFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMainTreeColor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutTELTANORToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Class-level Dim makes these Private; both strings stay Nothing until something assigns them.
    ''' </summary>
    Dim selectTree As String
    Dim strObjFormat As String
    ''' <summary>
    ''' Friend makes these visible to other code in the same assembly; rowC starts at 0 and
    ''' loadClick starts False.
    ''' </summary>
    Friend rowC As Integer
    Friend loadClick As Boolean = False

    ''' <summary>
    ''' Until InitializeComponent runs, every control field above is Nothing, so any access to them
    ''' before it would throw a NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
