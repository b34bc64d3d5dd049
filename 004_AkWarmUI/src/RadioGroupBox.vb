Imports System.Windows.Forms
Imports System.ComponentModel
''' <summary>
''' A group box whose Value is the Tag of its checked radio button. The getter scans the direct
''' children and returns the first checked Tag. The setter checks the radio whose Tag equals the
''' value and unchecks the others; DBNull unchecks all of them. Radios added to the box get a
''' handler that writes the first binding and raises ValueChanged.
''' </summary>
Public Class RadioGroupBox
    Inherits System.Windows.Forms.GroupBox
    Public Event ValueChanged(ByVal sender As Object, ByVal NewValue As Object)
    <Bindable(True)> _
    Public Property Value() As Object
        Get
            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is RadioButton Then
                    Dim rdo As RadioButton = CType(ctrl, RadioButton)
                    If rdo.Checked Then
                        Return rdo.Tag
                    End If
                End If
            Next
            ' When nothing is checked it returns 0, which can't be told apart from a Tag of 0.
            Return 0
        End Get
        Set(ByVal Value As Object)
            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is RadioButton Then
                    Dim rdo As RadioButton = CType(ctrl, RadioButton)
                    If Not IsDBNull(Value) Then
                        If rdo.Tag = Value Then
                            rdo.Checked = True
                        Else
                            rdo.Checked = False
                        End If
                    Else
                        rdo.Checked = False
                    End If
                End If
            Next
        End Set
    End Property

    Private Sub RadioGroupBox_ControlAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles MyClass.ControlAdded
        If TypeOf e.Control Is RadioButton Then
            AddHandler CType(e.Control, RadioButton).CheckedChanged, AddressOf RadioButton_CheckedChanged
        End If
    End Sub
    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Takes the first binding to be the Value binding. With no bindings, Item(0) throws
            ' and the error is ignored.
            Me.DataBindings.Item(0).WriteValue()
        Catch
        End Try
        ' Fires once for each button whose state changes, so switching from one button to another
        ' raises it twice.
        RaiseEvent ValueChanged(Me, Me.Value)
    End Sub

    Private Sub RadioGroupBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is RadioButton Then
                Dim rdo As RadioButton = CType(ctrl, RadioButton)
                If rdo.Checked Then
                    ' Moves focus to the checked radio so the keyboard starts on the current
                    ' choice.
                    ctrl.Focus()
                    Exit For
                End If
            End If
        Next
    End Sub

    Private Sub RadioGroupBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyClass.Validating
        ValidateChildControls(Me)
    End Sub
    Private Sub ValidateChildControls(ByVal theParentControl As Control)
        ' Recurses through every level but writes only the first binding of each control.
        For Each ctrl As Control In theParentControl.Controls()
            If ctrl.DataBindings.Count > 0 Then
                ctrl.DataBindings.Item(0).WriteValue()
            End If
            If ctrl.Controls.Count > 0 Then
                ValidateChildControls(ctrl)
            End If
        Next
    End Sub

End Class
