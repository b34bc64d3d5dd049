Imports DataAttributes
Imports System.Math

<Serializable()> _
Public Class VentilationSystem
    Inherits SmartObject

    ''' <summary>
    ''' The chosen value drives both validation and CombinedAirFlow. None means mechanical flow is
    ''' left out entirely.
    ''' </summary>
    Public Enum VentilationType
        None
        Mechancial_with_no_Heat_Recovery
        HRV
        IECC_Ref_Mech
    End Enum

    Private mVentType As VentilationType = VentilationType.None
    ''' <summary>Type of ventilation (HRV, Mechanical, IECC, or None)</summary>
    Public Property VentType() As VentilationType
        Get
            Return mVentType
        End Get
        Set(ByVal Value As VentilationType)
            ' Choosing HRV also forces BalancedFlowSys to True. Switching to another type later
            ' leaves BalancedFlowSys as it was, so it must be cleared explicitly if needed.
            mVentType = Value
            If Value = VentilationType.HRV Then
                Me.BalancedFlowSys = True
            End If
        End Set
    End Property

    Private mIsControllable As Boolean = True
    ''' <summary>Is there a control to change the flow (go on or off)? A controllable ventilation system always runs. An ITC system runs when the air temperature is below ITC's set point.</summary>
    Public Property IsControllable() As Boolean
        Get
            Return mIsControllable
        End Get
        Set(ByVal Value As Boolean)
            mIsControllable = Value
        End Set
    End Property

    ''' <summary>
    ''' MaxFlow is in CFM and feeds CombinedAirFlow directly.
    ''' </summary>
    Private mMaxFlow As Single = 0.0!
    ''' <summary>At design conditions and run all the time, what is the air exchange rate, in CFM?</summary>
    Public Property MaxFlow() As Single
        Get
            Return mMaxFlow
        End Get
        Set(ByVal Value As Single)
            mMaxFlow = Value
        End Set
    End Property

    Private mBalancedFlowSys As Boolean = False
    ''' <summary>Is the system a balanced flow system? From the perspective of the building, does it have equal amounts on the supply and exhaust sides?</summary>
    Public Property BalancedFlowSys() As Boolean
        Get
            Return mBalancedFlowSys
        End Get
        Set(ByVal Value As Boolean)
            mBalancedFlowSys = Value
        End Set
    End Property
    
#Region " Exclude from copy dialog "
    Private mVentImprovement As ImprovementInputs = New ImprovementInputs()

    ''' <summary>Ventilator Improvements</summary>
    Public Property VentImprovement() As ImprovementInputs
        Get
            Return mVentImprovement
        End Get
        Set(ByVal Value As ImprovementInputs)
            mVentImprovement = Value
        End Set
    End Property
#End Region

    <CheckDataAttribute()> _
    Sub ValidateDataVent(ByVal msgs As MessageList)
        ' Flow is required only for a ventilation type other than None that is not controllable. A
        ' controllable system, or None, passes with a flow of 0.
        If Me.VentType <> VentilationType.None And Not Me.IsControllable And Me.MaxFlow <= 0 Then
            msgs.AddMessage("MaxFlow", "You must enter a non-zero Flow Rate for the Ventilation System")
        End If
    End Sub

    ''' <summary>
    ''' The result depends on the system. With None it returns natural infiltration alone. A
    ''' balanced system adds the mechanical flow linearly. An unbalanced system combines the two
    ''' flows in quadrature. For example, 30 natural with 40 mechanical gives 70 if balanced but
    ''' sqrt(900 + 1600) = 50 if unbalanced.
    ''' </summary>
    Public Function CombinedAirFlow(ByVal naturalInfil As Single) As Single
        If Me.VentType = VentilationType.None Then
            Return naturalInfil
        End If
        If Me.BalancedFlowSys Then
            Return naturalInfil + MaxFlow
        End If
        Return Sqrt(naturalInfil ^ 2 + MaxFlow ^ 2)
    End Function

    ''' <summary>
    ''' Booleans are rendered through string concatenation, so they show as True or False. Every
    ''' line, including the last, ends with vbCrLf.
    ''' </summary>
    Public Function Description() As String
        Return "Ventilation Type: " & Me.VentType.ToString("G") & vbCrLf & _
               "Is Controllable: " & Me.IsControllable & vbCrLf & _
               "Balanced Flow: " & Me.BalancedFlowSys & vbCrLf & _
               "Max Flow: " & Me.MaxFlow & " cfm" & vbCrLf
    End Function
End Class
