''' <summary>
''' Lets the user choose between the older library that matches a file and the current library. The
''' caller sets the three dates before showing the form. Load fills the designer text placeholders
''' with those dates, and the Continue click stores the choice in LibToUse and closes with OK.
''' LibToUse is set only by Continue, so closing the form any other way leaves it at Old, the enum's
''' zero value.
''' </summary>
Public Class WhichLibraryDialog
    Enum LibraryVintage
        Old
        Current
    End Enum

    Public Property OldLibDate As Date
    Public Property CurrentLibDate As Date
    Public Property MatchingLibDate As Date
    Public ReadOnly Property LibToUse As LibraryVintage

    Private Sub WhichLibraryDialog_Load(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles MyBase.Load
        ' The {0} and {1} placeholders are overwritten here, so formatting the text a second time
        ' on the same instance would find none left to fill.
        Me.lblTitle.Text = String.Format(Me.lblTitle.Text, _
                    Me.OldLibDate.ToShortDateString, Me.CurrentLibDate.ToShortDateString)
        Me.optNewLibrary.Text = String.Format(Me.optNewLibrary.Text, _
                    Me.CurrentLibDate.ToShortDateString)
        Dim s As String
        ' When the dates match exactly, the option text promises consistent Rating Points and
        ' Improvement Options. When they don't, it promises consistent Rating Points only.
        If Me.OldLibDate = Me.MatchingLibDate Then
            s = "Use the old {0} Energy Library, which was last used to calculate " & _
                "this AkWarm file.  Choosing this option ensures that the " & _
                "Rating Points and Improvement Options report will be consistent " & _
                "with the prior AkWarm rating.  This is the best option " & _
                "to choose if you are doing a Post Rating on a home that has " & _
                "been improved."
        Else
            s = "Use the old {0} Energy Library, which best matches the Library last used " & _
                "to calculate this AkWarm file.  Choosing this option ensures that the " & _
                "Rating Points will be consistent with the prior AkWarm rating.  This " & _
                "is the best option to choose if you are doing a Post Rating on a home " & _
                "that has been improved.  Because this library is not an exact match to " & _
                "the old Library, the Improvement Options report may not be consistent " & _
                "with the prior Improvement Options report."
        End If
        Me.optOldLibrary.Text = String.Format(s, _
                    Me.MatchingLibDate.ToShortDateString)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' IIf returns Object, so the result is converted back to LibraryVintage when it is
        ' assigned.
        _LibToUse = IIf(optOldLibrary.Checked, LibraryVintage.Old, LibraryVintage.Current)
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub
End Class
