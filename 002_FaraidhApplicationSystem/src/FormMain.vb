<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-clause
    ''' handlers to the new control, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Friend access lets any code in the same assembly read or replace these controls, not only
    ''' this form. Like every reference field here, each one is Nothing until a control is assigned
    ''' to it, and its Handles-clause handlers cannot fire before then.
    ''' </summary>
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These menu item fields only hold references. Where an item appears in a menu depends on
    ''' which item collection it is added to, not on the order of the declarations here.
    ''' </summary>
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UjiKasusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnResultText As System.Windows.Forms.Panel
    Friend WithEvents btExcelText As System.Windows.Forms.Button
    Friend WithEvents LLProcess1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LLProcess2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LLProcess3 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents pnResultTable As System.Windows.Forms.Panel
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents btExcelTable As System.Windows.Forms.Button
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents pnResultGrafik As System.Windows.Forms.Panel
    Friend WithEvents Panel19 As System.Windows.Forms.Panel
    Friend WithEvents Panel20 As System.Windows.Forms.Panel
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents LLMe As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' The CustomPanel type is defined in the LibCustomControl library, so that assembly must be
    ''' referenced for this form to compile.
    ''' </summary>
    Friend WithEvents CustomPanel1 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel2 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel3 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel4 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents btExcelGrafik As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' ToolStripButton and ToolStripSplitButton are ToolStripItems, not Controls. They appear only
    ''' inside a ToolStrip's Items collection, never in a form's or panel's Controls collection.
    ''' </summary>
    Friend WithEvents tsbMasterUjiKasus As System.Windows.Forms.ToolStripButton
    Friend WithEvents tspHelp As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TentangFaraidhToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TentangAplikasiFASToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TentangPembuatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UcapanTerimaKasihToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolTip is a Component rather than a Control. If it is created with the components
    ''' container, the Dispose method below releases it through that container.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' A SplitContainer always has exactly two panels, Panel1 and Panel2. Child controls go into
    ''' one of those panels, not into the SplitContainer itself.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents CustomPanel5 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents btTampilkanSettingLainnya As System.Windows.Forms.Button
    Friend WithEvents CustomPanel7 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents btProcess As System.Windows.Forms.Button
    Friend WithEvents gbUjiKasus As System.Windows.Forms.GroupBox
    Friend WithEvents cbbSubCase As System.Windows.Forms.ComboBox
    Friend WithEvents btToolTipUjiKasus As System.Windows.Forms.Button
    Friend WithEvents cbbCase As System.Windows.Forms.ComboBox
    Friend WithEvents gbHasilTampilan As System.Windows.Forms.GroupBox
    Friend WithEvents cbbHasilTampilan As System.Windows.Forms.ComboBox
    Friend WithEvents btToolTip1 As System.Windows.Forms.Button
    Friend WithEvents gbMazhab As System.Windows.Forms.GroupBox
    Friend WithEvents cbbMazhab As System.Windows.Forms.ComboBox
    Friend WithEvents btToolTip2 As System.Windows.Forms.Button
    Friend WithEvents CustomPanel6 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents gbWasiatWaris As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, the same type as the amount fields below, so values move
    ''' between them without conversion. Assigning a Value outside Minimum..Maximum throws
    ''' ArgumentOutOfRangeException rather than clamping.
    ''' </summary>
    Friend WithEvents nudJumlahWasiatWaris As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' RadioButtons with the same parent container act as one group. For example, checking
    ''' rbWasiatWaris2 unchecks rbWasiatWaris1 only if both sit in the same GroupBox or panel.
    ''' </summary>
    Friend WithEvents rbWasiatWaris2 As System.Windows.Forms.RadioButton
    Friend WithEvents btToolTip5 As System.Windows.Forms.Button
    Friend WithEvents rbWasiatWaris1 As System.Windows.Forms.RadioButton
    Friend WithEvents nudWasiatWaris1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudWasiatWaris2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbArRad As System.Windows.Forms.GroupBox
    Friend WithEvents btToolTip4 As System.Windows.Forms.Button
    Friend WithEvents btToolTip3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each CheckBox keeps its own Checked state. Unlike RadioButtons, checking cbRudd does not
    ''' change cbRuddToSpouse.
    ''' </summary>
    Friend WithEvents cbRudd As System.Windows.Forms.CheckBox
    Friend WithEvents cbRuddToSpouse As System.Windows.Forms.CheckBox
    Friend WithEvents gbJumlahHartaWaris As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Unless changed, a NumericUpDown has a Minimum of 0, a Maximum of 100 and 0 decimal places.
    ''' Money amounts above 100 therefore need a larger Maximum before they can be entered or
    ''' assigned.
    ''' </summary>
    Friend WithEvents nudJumlahHutangPewaris As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudJumlahHartaWaris As System.Windows.Forms.NumericUpDown
    Friend WithEvents btToolTipHutangDanBiayaLain As System.Windows.Forms.Button
    Friend WithEvents lbJumlahHartaWarisBersih As System.Windows.Forms.Label
    Friend WithEvents label0 As System.Windows.Forms.Label
    Friend WithEvents btTooltipJumlahHartaWaris As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cpPanelInputLeft As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents btShowPanelInput As System.Windows.Forms.Button
    Friend WithEvents SCInputJumlahAhliWaris As System.Windows.Forms.SplitContainer
    Friend WithEvents cpInputJumlahHartaWaris As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel12 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel11 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel9 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents btHidePanelInput As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' A LinkLabel reports clicks through its LinkClicked event, which carries the clicked link,
    ''' rather than only through the plain Click event.
    ''' </summary>
    Friend WithEvents llbDEFA As System.Windows.Forms.LinkLabel
    Friend WithEvents pnLogo As System.Windows.Forms.Panel



    ''' <summary>
    ''' Unlike the controls above, this field is not WithEvents, so no Handles clause can attach to
    ''' it. Its events must be wired with AddHandler, and it stays Nothing until assigned.
    ''' </summary>
    Private _UCInputJumlahAhliWaris As UCInputJumlahAhliWaris
    ''' <summary>
    ''' Because the field is typed as the base Form class, only Form members are reachable through
    ''' it without a cast.
    ''' </summary>
    Private _currentChildForm As Form


    ''' <summary>
    ''' The field starts as Nothing. VB's = operator treats Nothing and "" as equal, but calling an
    ''' instance member such as Length on it throws NullReferenceException until it is assigned.
    ''' </summary>
    Private _strMazhab As String
    ''' <summary>
    ''' Both index fields default to 0, which is also a valid index, so an unset value cannot be
    ''' told apart from a real first position. In a For loop VB's To bound is inclusive: 2 To 5
    ''' visits four values.
    ''' </summary>
    Private _firstHeirsIndex As Integer
    Private _lastHeirsIndex As Integer



    ''' <summary>
    ''' Decimal keeps money amounts free of binary rounding, but division still rounds. For example,
    ''' 100 / 3 gives 33.333333333333333333333333333, and three such shares add up to
    ''' 99.999999999999999999999999999 rather than 100.
    ''' </summary>
    Private _bequestShareAmount As Decimal
    ''' <summary>
    ''' Decimal fields default to 0D. Arithmetic that goes past about 7.9E+28 throws
    ''' OverflowException instead of wrapping around.
    ''' </summary>
    Private _shareAmountNetto As Decimal

    ''' <summary>
    ''' "As Integer" at the end of each list applies to every name in that list, so all of these are
    ''' Integer and start at 0 until assigned.
    ''' </summary>
    Private _bequest, _son, _daughter, _gson, _gdaughter, _husband, _wife As Integer
    ''' <summary>
    ''' These counters also default to 0. With VB's default integer overflow checking, going past
    ''' 2,147,483,647 throws OverflowException.
    ''' </summary>
    Private _father, _mother, _gfatherF, _gfatherM As Integer
    Private _gmotherF, _gmotherM, _brother, _sister As Integer
    Private _brotherF, _sisterF, _siblingM, _nephew As Integer
    Private _nephewF, _uncle, _uncleF, _cousin As Integer
    Private _cousinF, _freed, _relativeM, _treasury As Integer
    Private _olderGFatherF, _olderGMotherF, _olderGFatherM As Integer
    ''' <summary>
    ''' Every name in this final list is an Integer as well, so every counter field declared above
    ''' starts at 0 until assigned.
    ''' </summary>
    Private _olderGMotherM, _youngerGSon As Integer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try...Finally makes the base cleanup below run whether the component disposal succeeds
        ' or throws. An exception from the component disposal still propagates to the caller after
        ' the Finally block runs.
        Try
            ' The container is Nothing unless the designer added non-visual components, and
            ' AndAlso keeps it from being touched in that case. When disposing is False the call
            ' comes from the finalizer, where other managed objects must not be disposed.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component added to it, such as a ToolTip
                ' created with that container.
                components.Dispose()
            End If
        Finally
            ' MyBase.Dispose sits in Finally so the base form still releases its window handle and
            ' child controls even if disposing the component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
