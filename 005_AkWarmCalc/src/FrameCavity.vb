''' <summary>
''' A framed cavity: a library framing ID (-99 until set), a spacing (16 by default) and the
''' insulation layer inside. CavityR and FrameR give the resistance through the insulated cavity and
''' through the framing member.
''' </summary>
<Serializable()> _
Public Class FrameCavity
    Inherits SmartObject

    Private mFrameType As Short = -99
    Private mSpacing As Single = 16
    Private mInsulation As New InsulLayer

    Public Property FrameType() As Short
        Get
            Return mFrameType
        End Get
        Set(ByVal value As Short)
            mFrameType = value
        End Set
    End Property

    Public Property Spacing() As Single
        Get
            Return mSpacing
        End Get
        Set(ByVal value As Single)
            mSpacing = value
        End Set
    End Property

    Public Property Insulation() As InsulLayer
        Get
            Return mInsulation
        End Get
        Set(ByVal value As InsulLayer)
            mInsulation = value
        End Set
    End Property

    ''' <summary>
    ''' Framing dimensions are read from the library on each access; with FrameType -99 both come
    ''' back as -99.
    ''' </summary>
    Public ReadOnly Property FrameThickness() As Single
        Get
            Return EnergyUtil.FramingThickness(FrameType)
        End Get
    End Property

    ''' <summary>
    ''' Used as the cavity depth in CavityR: width not filled by insulation becomes an air gap. For
    ''' example, 5.5 of width with 3.5 of insulation adds AirGapR(2.0, Horizontal) ≈ 1.0175.
    ''' </summary>
    Public ReadOnly Property FrameWidth() As Single
        Get
            Return EnergyUtil.FramingWidth(FrameType)
        End Get
    End Property

    'Function added to deal with framing members of different widths
    'Function uses only insulation R-value and the width of the framing member.
    '   It is assumed that the thickness of the framing member is at least as large as the insulation thickness.
    'As of the new version no corrections are made for the framing factor.

    Public Function CavityR(ByVal dir As EnergyUtil.FlowDir) As Single
        'R=average R per inch*thickness of insulation + air gap for nonfilled portion

        CavityR = Insulation.Rvalue + EnergyUtil.AirGapR(FrameWidth - Insulation.Thickness, dir)
    End Function

    ''' <summary>
    ''' Example: a framing width of 5.5 gives 5.5 × 1.25 = 6.875.
    ''' </summary>
    Public Function FrameR() As Single
        Return FrameWidth * EnergyUtil.R_FRAME
    End Function

End Class
