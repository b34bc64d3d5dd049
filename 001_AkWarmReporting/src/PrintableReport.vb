Imports System.Drawing.Printing
Imports System.Drawing
Imports DataAttributes
Imports System.Reflection
''' <summary>
''' Base class for a paged report. It owns a PrintDocument that raises BeginPrint, PrintPage and
''' EndPrint, in that order, for each print or preview run. BeginPrint resets PageCount, each
''' PrintPage sets inch units and adds one, and EndPrint raises PrintFinished so a viewer can read
''' the final count. G exposes the current page's Graphics.
''' </summary>
Public MustInherit Class PrintableReport
    'This class needs to represent something that consists of one or more
    'pages of printed output -- with all of the necessary data either passed to or created by the class

    Delegate Sub PrintFinishedEventHandler()
    Event PrintFinished As PrintFinishedEventHandler
    Protected Const INCH As GraphicsUnit = GraphicsUnit.Inch

    Private mPageCount As Integer
    Property PageCount() As Integer
        Get
            Return mPageCount
        End Get
        Set(ByVal Value As Integer)
            mPageCount = Value
        End Set
    End Property

    Private WithEvents mPrinterDoc As New PrintDocument()

    ReadOnly Property PrinterDoc() As PrintDocument
        Get
            Return mPrinterDoc
        End Get
    End Property

    ''' <summary>
    ''' PrintDocument raises BeginPrint at the start of every run, including each preview render, so
    ''' the count restarts instead of adding to the last run's pages.
    ''' </summary>
    Protected Overridable Sub BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles mPrinterDoc.BeginPrint
        'Reset the page count so paging starts at the beginning
        mPageCount = 0
    End Sub
    Protected Overridable Sub EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles mPrinterDoc.EndPrint
        RaiseEvent PrintFinished()
    End Sub
    Private mG As Graphics
    ReadOnly Property G() As Graphics
        Get
            Return mG
        End Get
    End Property
    Protected Overridable Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles mPrinterDoc.PrintPage

        mG = e.Graphics
        mG.PageUnit = GraphicsUnit.Inch

        If Not mPrinterDoc.PrintController.IsPreview Then

            ' On a printer the origin sits at the printable area's corner, while in preview it
            ' sits at the paper edge. HardMarginX/Y are in hundredths of an inch, so a margin of
            ' 25 moves the origin back 0.25 inch, and printed positions then match the preview.
            mG.TranslateTransform(-mPrinterDoc.DefaultPageSettings.HardMarginX / 100, _
                                    -mPrinterDoc.DefaultPageSettings.HardMarginY / 100)

        End If
        '
        'Handle as things change when printing
        mPageCount += 1

    End Sub

    MustOverride ReadOnly Property Title() As String
    MustOverride ReadOnly Property Description() As String

    ''' <summary>
    ''' Finds the constant's field by name and returns its EnumDescriptionAttribute text. If it has
    ''' none, the name comes back with underscores as spaces, so Heat_Pump gives "Heat Pump".
    ''' </summary>
    Public Shared Function GetEnumDescription(ByVal theValue As [Enum]) As String
        Dim objType As System.Type = theValue.GetType
        Dim theName As String = System.Enum.GetName(objType, theValue)

        Dim fieldInfo As FieldInfo = Nothing
        fieldInfo = objType.GetField(theName)

        Dim attribs() As Object
        attribs = fieldInfo.GetCustomAttributes(GetType(EnumDescriptionAttribute), True)

        If attribs.Count > 0 Then
            Return attribs(0).Description
        Else
            Return Replace(theName, "_", " ")     'Just give them the name of the constant
        End If

    End Function
End Class
