#Region " Imports "
Option Explicit On
Option Strict On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Drawing
Imports System.Text
Imports System.Collections

Imports CGeneral
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form
#Region " Windows Forms Designer generated code "
    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default, so breakpoints
    ''' elsewhere are not interrupted by disposal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' And does not short-circuit, so both sides are always evaluated; this is harmless
            ' here because neither side has side effects.
            If disposing And Not (Me.components Is Nothing) Then
                Me.components.Dispose()
            End If
        Finally
            ' The Finally block makes base disposal run even when disposing the components
            ' container throws.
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

    Private _UCInputJumlahAhliWaris As UCInputJumlahAhliWaris

    Private _currentChildForm As Form

    Private _strMazhab As String
    Private _firstHeirsIndex As Integer
    Private _lastHeirsIndex As Integer
    ''' <summary>
    ''' Decimal fields start at 0, so an amount that is never computed shows as zero rather than
    ''' failing.
    ''' </summary>
    Private _bequestShareAmount As Decimal
    Private _shareAmountNetto As Decimal

    ' Variable queue ahli waris
    Private _bequest, _son, _daughter As Integer
    ''' <summary>
    ''' Each line shares one Integer type across its names, and every one of these fields starts at
    ''' 0 until assigned.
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
    ''' <summary>
    ''' HeirsList and heirList are different fields; VB ignores case, so names that differed only in
    ''' case would clash.
    ''' </summary>
    Private heirList As StringBuilder
    ''' <summary>
    ''' ArrayList elements are Object, so under Option Strict On they must be cast back before use.
    ''' </summary>
    Private HeirsListAL As ArrayList
    Private ShareHeirsAL As ArrayList
    Private AshobahList As Hashtable

    ''' <summary>
    ''' Both names are Rational, because the type applies to the whole declaration list.
    ''' </summary>
    Private AmountFurudh, AmountAshobah As Rational

End Class
