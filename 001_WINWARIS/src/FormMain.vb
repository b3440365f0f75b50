' Declares the designer-managed controls and the working state of the main form of a heirs and
' bequest calculation. Dispose releases the designer's component container before the base form is
' disposed. The remaining fields are shared by the form's members: integer array indexes for each
' heir type, the first and last heir indexes, decimal share amounts, a user control, a child form
' reference and the collections that gather heirs and their Furudh and Ashobah totals.
#Region " Imports "
Option Explicit On
Option Strict On

Imports System
Imports System.Data
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Drawing
Imports System.Text
Imports System.Collections

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form
#Region " Windows Forms Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), not
            ' from finalization, and only if the designer created it.
            If disposing And Not (Me.components Is Nothing) Then
                Me.components.Dispose()
            End If
        Finally
            ' Finally makes sure the base form is disposed even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents nudJumlahHutangPewaris As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudJumlahHartaWaris As System.Windows.Forms.NumericUpDown
    Friend WithEvents btToolTipHutangDanBiayaLain As System.Windows.Forms.Button
    Friend WithEvents lbJumlahHartaWarisBersih As System.Windows.Forms.Label
    Friend WithEvents label0 As System.Windows.Forms.Label
    Friend WithEvents btTooltipJumlahHartaWaris As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' These panels come from the LibCustomControl library, not from Windows Forms.
    ''' </summary>
    Friend WithEvents cpPanelInputLeft As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents btShowPanelInput As System.Windows.Forms.Button
    Friend WithEvents SCInputJumlahAhliWaris As System.Windows.Forms.SplitContainer
    Friend WithEvents cpInputJumlahHartaWaris As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel12 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel11 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents CustomPanel9 As LibCustomControl.UICustomPanel.CustomPanel
    Friend WithEvents btHidePanelInput As System.Windows.Forms.Button
    Friend WithEvents llbDEFA As System.Windows.Forms.LinkLabel
    Friend WithEvents pnLogo As System.Windows.Forms.Panel
    Friend WithEvents pmMiddleRight As System.Windows.Forms.Panel
    Friend WithEvents pnMiddleRightBottom As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnMain As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' A single user control instance is kept in a field so the form can keep reusing it.
    ''' </summary>
    Private _UCInputJumlahAhliWaris As UCInputJumlahAhliWaris

    ''' <summary>
    ''' One field means at most one child form is tracked at a time.
    ''' </summary>
    Private _currentChildForm As Form

    ' to store mazhab used for calculation
    Private _strMazhab As String
    ' first and last heirs type for this calculation, it's used to make calculation faster
    Private _firstHeirsIndex As Integer
    Private _lastHeirsIndex As Integer
    ' compute exact share value of bequest
    Private _bequestShareAmount As Decimal
    ' share Amount Netto
    Private _shareAmountNetto As Decimal

    ' Array Index of Fara'id Heirs, used for calculation code
    ' Variable queue ahli waris
    Private _bequest, _son, _daughter As Integer
    ''' <summary>
    ''' Each index field is an Integer that starts at 0, so until it is assigned, every heir type
    ''' points at the same array position.
    ''' </summary>
    Private _gson, _gdaughter, _husband, _wife As Integer
    Private _father, _mother, _gfatherF, _gfatherM As Integer
    Private _gmotherF, _gmotherM, _brother, _sister As Integer
    Private _brotherF, _sisterF As Integer
    Private _siblingM, _nephew, _nephewF, _uncle As Integer
    Private _uncleF, _cousin, _cousinF, _freed, _relativeM, _treasury As Integer
    Private _olderGFatherF As Integer
    Private _olderGMotherF As Integer
    Private _olderGFatherM As Integer
    Private _olderGMotherM As Integer
    Private _youngerGSon As Integer

    Private FormResult As FormResult
    Private heirList As StringBuilder
    ''' <summary>
    ''' ArrayList and Hashtable are untyped, so under Option Strict On every element read back needs
    ''' an explicit cast.
    ''' </summary>
    Private HeirsListAL As ArrayList
    ' heirs who get a share, for printing to microsoft excel
    Private ShareHeirsAL As ArrayList
    ' heirs who get Ashobah
    Private AshobahList As Hashtable

    ' totals of Furudh and Ashobah shares
    Private AmountFurudh, AmountAshobah As Rational

End Class
