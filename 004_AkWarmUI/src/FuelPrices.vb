Imports AkWarmCalc

''' <summary>
''' Dialog that fills in missing fuel prices on the HomeInputs passed in through HmInputs, which
''' must be set before the form is shown. On load it maps each fuel type to its label and box,
''' enables only the fuels in MissingFuelPrices, and fills every box from the reference city's
''' prices or, if a city price is -99, from the user's last-used prices. OK checks that each missing
''' price is above zero, then writes those prices into UserFuelPr.
''' </summary>
Public Class FuelPrices
    

    Private _HmInputs As HomeInputs = Nothing

    Public Property HmInputs() As HomeInputs
        Get
            Return _HmInputs
        End Get
        Set(ByVal value As HomeInputs)
            _HmInputs = value
        End Set
    End Property

  
    Private Class ControlPair
        Public lbl As Label
        Public txt As NumericTextBox
    End Class

    ''' <summary>
    ''' Built in Load with six keys; the OK handler depends on it, so Load must run first.
    ''' </summary>
    Private _CtrlPairs As Dictionary(Of AkWarmCalc.HomeInputs.FuelType, ControlPair)

    Private Sub AddPair(ByVal f As HomeInputs.FuelType, ByVal theLabel As Label, ByVal theInput As NumericTextBox)
        _CtrlPairs(f) = New ControlPair
        _CtrlPairs(f).lbl = theLabel
        _CtrlPairs(f).txt = theInput
    End Sub

    Private Sub FuelPrices_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        _CtrlPairs = New Dictionary(Of AkWarmCalc.HomeInputs.FuelType, ControlPair)

        Call AddPair(HomeInputs.FuelType.Oil_No_1, lblOil1, txtOil1)
        Call AddPair(HomeInputs.FuelType.Oil_No_2, lblOil2, txtOil2)
        Call AddPair(HomeInputs.FuelType.Propane, lblPropane, txtPropane)
        Call AddPair(HomeInputs.FuelType.Birch, lblBirch, txtBirch)
        Call AddPair(HomeInputs.FuelType.Spruce, lblSpruce, txtSpruce)
        Call AddPair(HomeInputs.FuelType.Coal, lblCoal, txtCoal)
        'Disable all controls
        For Each fuelTp As HomeInputs.FuelType In _CtrlPairs.Keys.ToArray
            _CtrlPairs(fuelTp).lbl.Enabled = False
            _CtrlPairs(fuelTp).txt.Enabled = False
        Next
        'Enable missing fuels
        For Each fuelTp As HomeInputs.FuelType In HmInputs.MissingFuelPrices
            _CtrlPairs(fuelTp).lbl.Enabled = True
            _CtrlPairs(fuelTp).txt.Enabled = True
        Next

        Dim cityFuelPrices As Dictionary(Of AkWarmCalc.HomeInputs.FuelType, Single) = AkWarmCalc.EnergyUtil.FuelPrices(HmInputs.ReferenceCity)
        ' Last-used prices saved for another city are replaced, so a different city's prices never
        ' appear here.
        If HmInputs.UserFuelPr.CityID <> HmInputs.ReferenceCity Then
            HmInputs.UserFuelPr = New AkWarmCalc.UserFuelPrice
            HmInputs.UserFuelPr.CityID = HmInputs.ReferenceCity
        End If

        Dim userFuelPrices As Dictionary(Of AkWarmCalc.HomeInputs.FuelType, Single) = HmInputs.UserFuelPr.FuelPriceDictionary
        ' Every box is filled, disabled ones too; for example, a city propane price of -99 with a
        ' user price of 2.5 shows $2.50.
        For Each fuelTp As HomeInputs.FuelType In _CtrlPairs.Keys.ToArray
            'Use the city price, and if that is not available use the user prices
            'which are always the last used prices
            _CtrlPairs(fuelTp).txt.Value = IIf(cityFuelPrices(fuelTp) <> -99, cityFuelPrices(fuelTp), userFuelPrices(fuelTp))

        Next

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'Validate missing fuels
        For Each fuelTp As HomeInputs.FuelType In HmInputs.MissingFuelPrices
            ' A price left at the default $0.00 fails here, and checking stops at the first
            ' failure.
            If _CtrlPairs(fuelTp).txt.Value <= 0 Then
                MsgBox(_CtrlPairs(fuelTp).lbl.Text & " must be greater than $0.", vbCritical, "Fuel Price Error")
                _CtrlPairs(fuelTp).txt.Focus()
                Exit Sub
            End If
        Next

        'Set missing user fuel prices.

        For Each fuelTp As HomeInputs.FuelType In HmInputs.MissingFuelPrices
            ' Only the missing fuels are stored, after all of them have passed validation.
            HmInputs.UserFuelPr.SetPrice(fuelTp, CSng(_CtrlPairs(fuelTp).txt.Value))
        Next
        ' btnOK has no DialogResult of its own, as in DialogMessageList: Mono closes a modal form as
        ' soon as it gets one, before this handler could set None to keep it open for a correction.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

  
End Class
