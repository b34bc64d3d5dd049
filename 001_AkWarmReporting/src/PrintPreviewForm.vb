''' <summary>
''' Window filled by a PrintPreview control; Report and Zoom pass straight through to it, so setting
''' Report here starts the preview render.
''' </summary>
Public Class PrintPreviewForm

    Public Property Report() As PrintableReport
        Get
            Return Me.prnPreview.Report
        End Get
        Set(ByVal Value As PrintableReport)
            Me.prnPreview.Report = Value
        End Set
    End Property

    Public Property Zoom() As Double
        Get
            Return Me.prnPreview.Zoom
        End Get
        Set(ByVal Value As Double)
            Me.prnPreview.Zoom = Value
        End Set
    End Property
End Class
