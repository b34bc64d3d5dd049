''' <summary>
''' Attribute applied to properties or fields that flag the value
'''  as invalid if the value is the same as the value defined here
''' </summary>
''' <remarks></remarks>
<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field, _
    AllowMultiple:=True, Inherited:=True)> _
Public Class InvalidValueAttribute : Inherits Attribute : Implements IValidation

    ''' <summary>
    ''' Stays empty unless a caller sets Message, and the getter then falls back to text built
    ''' from the invalid number.
    ''' </summary>
    Private _Message As String = ""                 'the message to return when an invalid value is encountered
    Private _InvalidNumber As Double                'the invalid value itself

    ''' <summary>
    ''' Creates an InvalidValueAttribute to flag a value as Invalid
    ''' </summary>
    ''' <param name="InvalidNumber"></param>
    ''' <remarks></remarks>
    Sub New(ByVal InvalidNumber As Double)
        'store the invalid number
        _InvalidNumber = InvalidNumber
    End Sub

    Public ReadOnly Property InvalidNumber() As Double
        Get
            Return _InvalidNumber
        End Get
    End Property

    Public Property Message() As String Implements IValidation.Message
        Get
            If _Message.Length > 0 Then         'case there is a message
                Return _Message                 'return the message if one is assigned
            Else
                ' For example, InvalidValue(0) produces "The value cannot be 0".
                Return String.Format("The value cannot be {0}", _InvalidNumber)
            End If
        End Get
        Set(ByVal value As String)
            _Message = value                    'set the message
        End Set
    End Property

    Public Function IsValid(ByVal val As Object) As Boolean Implements IValidation.IsValid
        ' CDbl accepts numbers and numeric text, throws InvalidCastException on other text,
        ' and turns Nothing into 0. A Nothing value therefore fails an InvalidValue(0) check.
        ' The comparison is exact equality of Doubles.
        Return Not CDbl(val) = InvalidNumber              'return True if the value does not equal the invalid number
    End Function

End Class

''' <summary>
''' Attribute applied to properties or fields that flag the value
'''  as invalid if the value is one of the values defined here
''' </summary>
''' <remarks></remarks>
<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field, _
    AllowMultiple:=True, Inherited:=True)> _
Public Class InvalidValuesAttribute : Inherits Attribute : Implements IValidation

    Private _Message As String = ""                 'the message to return when an invalid value is encountered
    ''' <summary>
    ''' Holds the array exactly as given to the constructor, and the InvalidNumbers property
    ''' hands out that same array.
    ''' </summary>
    Private _InvalidNumbers() As Double                'the invalid values themselves

    ''' <summary>
    ''' Creates an InvalidValuesAttribute to flag values as Invalid
    ''' </summary>
    ''' <param name="InvalidNumbers"></param>
    ''' <remarks></remarks>
    Sub New(ByVal InvalidNumbers() As Double)
        'store the invalid numbers
        _InvalidNumbers = InvalidNumbers
    End Sub

    Public ReadOnly Property InvalidNumbers() As Double()
        Get
            Return _InvalidNumbers
        End Get
    End Property

    Public Property Message() As String Implements IValidation.Message
        Get
            If _Message.Length > 0 Then         'case there is a message
                Return _Message                 'return the message if one is assigned
            Else
                Return "Invalid value."
            End If
        End Get
        Set(ByVal value As String)
            _Message = value                    'set the message
        End Set
    End Property

    Public Function IsValid(ByVal val As Object) As Boolean Implements IValidation.IsValid
        ' The value is converted by CDbl before the lookup and compared exactly. With
        ' invalid numbers {3}, the value 3 fails, while 2.6 passes.
        ' Nothing becomes 0.
        Return Not _InvalidNumbers.Contains(CDbl(val))              'return True if the value is not one of the invalid numbers
    End Function

End Class

''' <summary>
''' Attribute applied to properties or fields that flag the value
'''  as invalid if the value is outside a defined range
''' </summary>
''' <remarks></remarks>
<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field, _
    AllowMultiple:=True, Inherited:=True)> _
Public Class ValidNumberRangeAttribute : Inherits Attribute : Implements IValidation

    Private _MinVal As Double           'minimum value of a valid number
    Private _MaxVal As Double           'maximum value of a valid number
    Private _Message As String = ""     'message to return on error (Invalid)
    ''' <summary>
    ''' Records the last value passed to IsValid so the default Message can show it. The default
    ''' text is only meaningful when read after IsValid, which is the order CheckMember uses.
    ''' </summary>
    Private _Num As Double = 0          'to get the actual value

    ''' <summary>
    ''' Creates a new attribute for Data Validation for checking to see whether a given
    '''  value is in a range
    ''' </summary>
    ''' <param name="MinVal"></param>
    ''' <param name="MaxVal"></param>
    ''' <remarks></remarks>
    Sub New(ByVal MinVal As Double, ByVal MaxVal As Double)

        _MinVal = MinVal        'store the minimum and maximum values
        _MaxVal = MaxVal

    End Sub

    Public ReadOnly Property MinVal() As Double
        Get
            Return _MinVal
        End Get
    End Property

    Public ReadOnly Property MaxVal() As Double
        Get
            Return _MaxVal
        End Get
    End Property

    Public Property Message() As String Implements IValidation.Message
        Get
            If _Message.Length > 0 Then         'case there is a message
                Return _Message                 'return the message if one is assigned
            Else
                ' For example, with range 1 to 10 and a checked value of 12, this gives "The
                ' value, 12, must be between 1 and 10."
                Return String.Format("The value, {2}, must be between {0} and {1}.", MinVal, MaxVal, _Num)
            End If
        End Get
        Set(ByVal value As String)
            _Message = value                    'set the message
        End Set
    End Property

    Public Function IsValid(ByVal val As Object) As Boolean Implements IValidation.IsValid
        _Num = CDbl(val)                                        'get the value
        ' Both ends are inclusive, and Nothing has already been converted to 0 by CDbl.
        Return _Num >= MinVal And _Num <= MaxVal         'see if its in range
    End Function

End Class

''' <summary>
''' Attribute applied to properties or fields that flag the value
'''  as invalid if the length of the text is not between two values
''' </summary>
''' <remarks></remarks>
<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field, _
    AllowMultiple:=True, Inherited:=True)> _
Public Class ValidStringSizeAttribute : Inherits Attribute : Implements IValidation

    Private _MinLength As Integer           'minimum length of valid text
    Private _MaxLength As Integer           'maximum length of valid text
    Private _Message As String = ""         'message to return on error (Invalid)

    ''' <summary>
    ''' Creates a new attribute for Data Validation for checking to see whether a TEXT
    '''  is within a range in length
    ''' </summary>
    ''' <param name="MinLength"></param>
    ''' <param name="MaxLength"></param>
    ''' <remarks></remarks>
    Sub New(ByVal MinLength As Integer, ByVal MaxLength As Integer)

        _MinLength = MinLength          'save the minimum number of characters
        _MaxLength = MaxLength          'save the maximum number of characters

    End Sub

    ''' <summary>
    ''' Minimum length of text
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property MinLength() As Integer
        Get
            Return _MinLength
        End Get
    End Property

    ''' <summary>
    ''' Maximum length of text
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property MaxLength() As Integer
        Get
            Return _MaxLength
        End Get
    End Property

    Public Function IsValid(ByVal val As Object) As Boolean Implements IValidation.IsValid
        Dim i As Integer                                'this will store the length

        ' The length is counted after trimming, and non-string values are converted with CStr
        ' first. "  ab " counts as 2, and the number 12345 counts as 5.
        i = If(val Is Nothing, 0, CStr(val).Trim.Length)
        If i >= _MinLength And i <= _MaxLength Then     'case it is within the range
            Return True
        Else
            Return False
        End If
    End Function

    Public Property Message() As String Implements IValidation.Message
        Get
            If _Message.Length > 0 Then     'case there is a message
                Return _Message             'return the message if one is assigned
            Else                            'otherwise return a default message
                ' For example, ValidStringSize(1, 50) gives "The text must contain 1 to 50
                ' characters."
                Return String.Format("The text must contain {0} to {1} characters.", MinLength, MaxLength)
            End If
        End Get
        Set(ByVal value As String)
            _Message = value                'set the message
        End Set
    End Property

End Class

''' <summary>
''' Attribute applied to properties or fields that flag the value
'''  as invalid if the item is "nothing".  Empty strings are not a problem
''' </summary>
''' <remarks></remarks>
<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field, _
    AllowMultiple:=False, Inherited:=True)> _
Public Class NotNullAttribute : Inherits Attribute : Implements IValidation

    Private _Message As String = ""         'the message to return when an invalid value is encountered

    Public Property Message() As String Implements IValidation.Message
        Get
            If _Message.Length > 0 Then     'case there is a message
                Return _Message             'return the message if one is assigned
            Else                            'otherwise return a default message
                Return "The value cannot be blank (Null)."
            End If
        End Get
        Set(ByVal value As String)
            _Message = value                'set the message
        End Set
    End Property

    Public Function IsValid(ByVal val As Object) As Boolean Implements IValidation.IsValid
        ' Only Nothing fails. Empty strings and zero numbers pass.
        Return Not val Is Nothing           'return True if the value is not "nothing"
    End Function

End Class

''' <summary>
''' Attribute applied to properties or fields that flag the value
'''  as invalid if the item is "nothing" or a zero length string
''' </summary>
''' <remarks></remarks>
<AttributeUsage(AttributeTargets.Property Or AttributeTargets.Field, _
    AllowMultiple:=False, Inherited:=True)> _
Public Class NotZeroLengthAttribute : Inherits Attribute : Implements IValidation

    Private _Message As String = ""         'the message to return when an invalid value is encountered

    Public Property Message() As String Implements IValidation.Message
        Get
            If _Message.Length > 0 Then     'case there is a message
                Return _Message             'return the message if one is assigned
            Else                            'otherwise return a default message
                Return "There must be some text in this field."
            End If
        End Get
        Set(ByVal value As String)
            _Message = value                'set the message
        End Set
    End Property

    Public Function IsValid(ByVal val As Object) As Boolean Implements IValidation.IsValid
        'return False if the value is "nothing" or a zero-length string
        If val Is Nothing Then Return False
        ' The text is trimmed first, so text made only of spaces fails. Non-string values go
        ' through CStr, so the number 0 becomes "0" and passes.
        Return CStr(val).Trim.Length > 0
    End Function

End Class
