Imports System.Data

Public Class FormGrafikBatangHorisontal
    ''' <summary>
    ''' Judul, JudulSbX and JudulSbY hold the chart and axis titles. DATAKIRIMAN sets them and
    ''' LOADGRAFIK reads them during Load.
    ''' </summary>
    Dim Judul As String = Nothing
    Dim JudulSbX As String = Nothing
    Dim JudulSbY As String = Nothing
    Dim ChildForm As Form
    Dim FirstFormLoad As Boolean = True
    ''' <summary>
    ''' Starts as an empty table, so CREATEFILE writes no rows unless DATAKIRIMAN has replaced it.
    ''' </summary>
    Dim dt As New DataTable
    Dim CallerForm As Form
    ''' <summary>
    ''' Disables the calling form so it can't be used while this chart is open; FormClosing
    ''' re-enables it and brings it back to the front.
    ''' </summary>
    Sub New(ByVal callerform As System.Windows.Forms.Form)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CallerForm = callerform
        CallerForm.Enabled = False
    End Sub
    Private Sub FormGrafikBatangHorisontal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'If the form is activated, make sure the child
        'form is also brought to the front
        If ChildForm IsNot Nothing Then
            ChildForm.Activate()
            ChildForm.BringToFront()
        End If
    End Sub

    Private Sub FormGrafikBatangHorisontal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Call back and reset the caller form
        If CallerForm IsNot Nothing Then
            CallerForm.Enabled = True
            CallerForm.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' The data file is written before the movie is loaded, so DATAKIRIMAN must be called before
    ''' the form is shown.
    ''' </summary>
    Private Sub FormGrafikBatangHorisontal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CREATEFILE()
        LOADGRAFIK()
    End Sub
    ''' <summary>
    ''' Also fills the title and axis text boxes, so a later SENDTOFLASH resends these same values
    ''' unless the user edits them.
    ''' </summary>
    Public Sub DATAKIRIMAN(ByVal dtx As DataTable, ByVal judulx As String, ByVal judulsumbux As String, ByVal judulsumbuy As String)
        Judul = judulx
        JudulSbX = judulsumbux
        JudulSbY = judulsumbuy
        TxtJudul3.Text = judulx
        TxtSumbuX.Text = judulsumbux
        TxtSumbuY.Text = judulsumbuy
        dt = dtx
    End Sub
    Private Function CREATEFILE() As Boolean
        ' Writes the table under the "Grafik" name to a fixed file in the current working
        ' directory, overwriting it on each load.
        If XML.SaveXML(dt, "Grafik", IO.Directory.GetCurrentDirectory & "\tempDataChart.xml") = False Then
            MsgBox("Gagal dalam membuat grafik!", MsgBoxStyle.Critical)
            Return False
        Else
            Return True
        End If
    End Function
    Private Sub LOADGRAFIK()
        ' Both the movie and the data file are resolved from the current working directory.
        myFlash.LoadMovie(0, IO.Directory.GetCurrentDirectory & "\FlashChart.swf")
        myFlash.SetVariable("TeksJudul3", Judul)
        myFlash.SetVariable("JudulY", JudulSbY)
        myFlash.SetVariable("JudulX", JudulSbX)
    End Sub

    ''' <summary>
    ''' Of the movie's commands, only "TeksFromFlash" has any effect here: its argument is shown as
    ''' a message.
    ''' </summary>
    Private Sub myFlash_FSCommand(ByVal sender As System.Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent) Handles myFlash.FSCommand
        'Message box from flash control
        If e.command = "TeksFromFlash" Then
            MsgBox(e.args)
        End If
    End Sub
    ''' <summary>
    ''' Pushes every text box, including TxtJudul1 and TxtJudul2, which DATAKIRIMAN does not fill.
    ''' </summary>
    Private Sub SENDTOFLASH()
        myFlash.SetVariable("TeksJudul1", TxtJudul1.Text)
        myFlash.SetVariable("TeksJudul2", TxtJudul2.Text)
        myFlash.SetVariable("TeksJudul3", TxtJudul3.Text)
        myFlash.SetVariable("JudulX", TxtSumbuX.Text)
        myFlash.SetVariable("JudulY", TxtSumbuY.Text)
    End Sub

    Private Sub btSend1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SENDTOFLASH()
    End Sub

    Private Sub btSend2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSend2.Click
        SENDTOFLASH()
    End Sub
End Class
