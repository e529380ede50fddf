' Stand-in for AxMSComctlLib.AxSlider, the wrapper of the Common Controls slider, which can't be
' had here: a Windows Forms TrackBar does the work. Only what frmMain uses beyond TrackBar's own
' Value, TickFrequency, LargeChange and Scroll.
Namespace AxMSComctlLib
    Public Class AxSlider
        Inherits System.Windows.Forms.TrackBar

        Public Event ClickEvent As EventHandler
        Public Event MouseDownEvent(ByVal sender As Object, ByVal e As ISliderEvents_MouseDownEvent)
        Public Event MouseUpEvent(ByVal sender As Object, ByVal e As ISliderEvents_MouseUpEvent)

        Public Sub New()
            ' Keep the size the designer gives it.
            AutoSize = False
        End Sub

        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public Property Max As Integer
            Get
                Return Maximum
            End Get
            Set(ByVal value As Integer)
                Maximum = value
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseDown(e)
            RaiseEvent MouseDownEvent(Me, New ISliderEvents_MouseDownEvent())
        End Sub

        ''' <summary>
        ''' A press and release is a click: MouseUpEvent, then ClickEvent, as the slider raises them.
        ''' </summary>
        Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseUp(e)
            RaiseEvent MouseUpEvent(Me, New ISliderEvents_MouseUpEvent())
            RaiseEvent ClickEvent(Me, EventArgs.Empty)
        End Sub
    End Class

    ' The slider's mouse event data; frmMain reads none of it.
    Public Class ISliderEvents_MouseDownEvent
    End Class

    Public Class ISliderEvents_MouseUpEvent
    End Class
End Namespace
