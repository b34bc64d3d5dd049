Imports AkWarmCalc.HomeInputs
Imports AkWarmEnergyLibraryEntities
Imports AkWarmEnergyLibrary
Imports AkWarmCalc

Public Class HeaterSelectionControl

    ''' <summary>
    ''' Chooses which library collection GetEquipmentName searches and is passed to the selection
    ''' dialog; the shown name is recomputed only when Value is set, so set HeaterType before Value.
    ''' </summary>
    Private mHeaterType As DialogSelectHeater.HeaterType = DialogSelectHeater.HeaterType.Space
    Private mFuelType As HomeInputs.FuelType = HomeInputs.FuelType.None
    ''' <summary>
    ''' Holds the selected equipment id; it starts at 0, which the code treats as no selection.
    ''' </summary>
    Private mValue As Int16

    Public Property HeaterType() As DialogSelectHeater.HeaterType
        Get
            Return mHeaterType
        End Get
        Set(ByVal value As DialogSelectHeater.HeaterType)
            mHeaterType = value
        End Set
    End Property

    Public WriteOnly Property FuelType() As HomeInputs.FuelType
        Set(ByVal value As HomeInputs.FuelType)
            mFuelType = value
            If Me.Value >= 0 Then
            End If
        End Set
    End Property


    <System.ComponentModel.Browsable(False),
       System.ComponentModel.Bindable(True),
       System.ComponentModel.DefaultValue(CShort(-99))>
    Public Property Value() As Int16
        Get
            Return mValue
        End Get
        Set(ByVal SelectedEquipmentId As Int16)
            mValue = SelectedEquipmentId
            ' The ids -9, -99 and 0 all display "None"; any other id is looked up by name.
            If mValue = -9 Or mValue = -99 Or mValue = 0 Then
                TextBoxEquipName.Text = "None"
            Else : TextBoxEquipName.Text = GetEquipmentName()
            End If

            ' Raised on every assignment, including when the same id is set again.
            RaiseEvent SelectionChanged()
        End Set
    End Property

    Public Event SelectionChanged()

    Private Sub ButtonSelectHeaterType_Click(ByVal sender As Object,
                                             ByVal e As System.EventArgs) Handles ButtonSelectHeaterType.Click
        ' The dialog receives the current type, fuel and id so it can open on the existing choice.
        Using frmSelector As New DialogSelectHeater(mHeaterType,
                                                    mFuelType,
                                                    mValue)
            ' Only an OK result assigns through the Value setter, which refreshes the text and raises
            ' SelectionChanged; any other result leaves the id and text unchanged.
            If frmSelector.ShowDialog() = DialogResult.OK Then
                Value = frmSelector.SelectedEquipmentID()
            End If
        End Using
    End Sub

    Private Function GetEquipmentName() As String
        Dim retVal As String
        If mValue = -9 Or mValue = -99 Or mValue = 0 Then
            retVal = "None"
        Else
            Dim [lib] As EnergyLibrary = EnergyUtil.EnergyLibrary()
            Select Case mHeaterType
                Case DialogSelectHeater.HeaterType.Space
                    Dim spaceH As SpaceHeatingEquipment
                    ' If the library is Nothing, the null-conditional call yields Nothing and the
                    ' name falls back to the id, e.g. id 42 gives "Unknown Equipment #42".
                    spaceH = [lib]?.GetEnergyLibraryObject(Of SpaceHeatingEquipment)(mValue)
                    If spaceH IsNot Nothing Then
                        retVal = spaceH.Name
                    Else : retVal = "Unknown Equipment #" & mValue
                    End If
                Case DialogSelectHeater.HeaterType.DHW
                    Dim dhw As DHWEquipment
                    dhw = [lib]?.GetEnergyLibraryObject(Of DHWEquipment)(mValue)
                    If dhw IsNot Nothing Then
                        retVal = dhw.Name
                    Else : retVal = "Unknown Equipment #" & mValue
                    End If
                ' Any other heater type yields a generic label without any library lookup.
                Case Else
                    retVal = "Unknown Equipment Type and #" & mValue
            End Select
        End If
        Return retVal
    End Function

End Class
