' Stand-in for the Shockwave Flash player control (AxShockwaveFlashObjects), which cannot be had
' here: an AxHost cannot make its window under Mono, and the movie FlashChart.swf is not in the
' sources. It is a plain control that keeps the movie and the variables it is given and draws
' their text.
Imports System.ComponentModel

Namespace AxShockwaveFlashObjects

    Public Class _IShockwaveFlashEvents_FSCommandEvent
        Public command As String
        Public args As String

        Public Sub New(ByVal command As String, ByVal args As String)
            Me.command = command
            Me.args = args
        End Sub
    End Class

    Public Delegate Sub _IShockwaveFlashEvents_FSCommandEventHandler(ByVal sender As Object, ByVal e As _IShockwaveFlashEvents_FSCommandEvent)

    Public Class AxShockwaveFlash
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Variables As New Dictionary(Of String, String)
        Public Property Movie As String
        Public Property OcxState As AxHost.State

        Public Event FSCommand As _IShockwaveFlashEvents_FSCommandEventHandler

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub LoadMovie(ByVal layer As Integer, ByVal url As String)
            Movie = url
            Invalidate()
        End Sub

        Public Sub SetVariable(ByVal name As String, ByVal value As String)
            Variables(name) = value
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim y As Single = 4
            For Each pair In Variables
                e.Graphics.DrawString(pair.Key & ": " & pair.Value, Font, Brushes.Black, 4, y)
                y += Font.Height + 2
            Next
        End Sub
    End Class

End Namespace
