Option Strict On
Imports System.Xml.Serialization
Imports DataAttributes

Public Class Insulation
  Inherits EnergyLibraryObject

  <CheckDataAttribute()> _
  Public Sub ValidateData(ByVal msgs As MessageList)
    If Me.IsBatt Then
      Utilities.CheckBetween(Me.RValue, 2, 38, "R-Value", msgs, False)
      ' Batt thickness is accepted from 1 to 12 inches.
      Utilities.CheckBetween(Me.BattThickness, 1, 12, "Batt Thickness", msgs, False)
    Else
      ' For non-batt products RValue is per inch, so the allowed range is only 2 to 9.
      Utilities.CheckBetween(Me.RValue, 2, 9, "R-Value", msgs, False)
    End If
  End Sub

  Public Function RvalueAtThickness(ByVal thickness As Single) As Single
    If Me.IsBatt Then
      'Batt insulation.  Interpolate between 0 and BB R-value/in for the first BB inch, then use raw R value for additional thickness
      If thickness < 0 Then thickness = CSng(Me.BattThickness)
      ' A negative thickness means the full rated batt thickness. The per-inch value blends
      ' linearly from 4.53 at zero depth to the rated per-inch value at full depth. For example,
      ' RValue 19 over 6 in gives 3.167/in, and 3 in gives (4.53 - 1.363*0.5)*3 = 11.55.
      Dim zero As Single = 0
      ' Returning here also keeps a zero BattThickness from being a divisor below.
      If thickness = 0 OrElse Me.BattThickness = zero Then
        Return 0
      End If
      ' At or beyond the rated thickness the result is capped at the rated RValue.
      If thickness >= Me.BattThickness Then
        Return CSng(Me.RValue)
      Else
        Dim rvalPerInch As Single = CSng(Me.RValue) / CSng(Me.BattThickness)
        Dim FirstInch As Single
        FirstInch = CSng(thickness / Me.BattThickness)
        Return (4.53F + (rvalPerInch - 4.53F) * FirstInch) * thickness
      End If
    Else
      ' Loose and board products scale linearly, e.g. R-4 per inch at 2.5 in gives 10.
      Return CSng(Me.RValue * thickness)
    End If

  End Function

  Public ReadOnly Property RvaluePerInch() As Single
    Get
      If Me.IsBatt Then
        Return CSng(Me.RValue / Me.BattThickness)
      Else
        Return CSng(Me.RValue)
      End If
    End Get
  End Property

  Public Property Active As Boolean
  Public Property Order As System.Nullable(Of Short)
  Public Property RValue As System.Nullable(Of Single)
  Public Property IsBatt As Boolean
  Public Property BattThickness As System.Nullable(Of Single)
  Public Property IsLoose As Boolean
  Public Property IsSheathing As Boolean
  Public Property IsCavity As Boolean
  Public Property Notes As String

End Class
