Imports System.Reflection

''' <summary>
''' Attribute for a method of an object to indicate that
'''  it should perform data checking on it's properties and add
'''  messages using a "MessageList" parameter
''' </summary>
''' <remarks></remarks>
<AttributeUsage(AttributeTargets.Method, AllowMultiple:=False, Inherited:=True)> _
Public Class CheckDataAttribute
    Inherits Attribute

End Class

''' <summary>
''' Stores a message (as a string) and an indication of which
'''  Property (or Field) the message is related to
''' </summary>
''' <remarks></remarks>
Public Class ValidationMessage

    ''' <summary>
    ''' Holds the full dotted path of the member that the message is about, not just its own
    ''' name, once SetPropWithPrefix has filled it.
    ''' </summary>
    Private _PropertyName As String
    Public Property PropertyName() As String
        Get
            Return _PropertyName
        End Get
        Set(ByVal value As String)
            _PropertyName = value
        End Set
    End Property

    Private _Message As String
    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(ByVal value As String)
            _Message = value
        End Set
    End Property

    ''' <summary>
    ''' Joins the prefix and member name with a dot only when the prefix is non-empty. For
    ''' example, "Order.Lines(2)" with "Qty" gives "Order.Lines(2).Qty", and an empty prefix
    ''' with "Qty" gives just "Qty". Prefix must not be Nothing, because its Length is read.
    ''' </summary>
    Public Sub SetPropWithPrefix(ByVal Prefix As String, ByVal PropName As String)
        PropertyName = CStr(IIf(Prefix.Length <> 0, Prefix & "." & PropName, PropName))
    End Sub

End Class

''' <summary>
''' Stores a list of ValidationMessage's
''' </summary>
''' <remarks></remarks>
Public Class MessageList
    Inherits System.Collections.Generic.List(Of ValidationMessage)

    ''' <summary>
    ''' Set to a value such as "objectA" which indicates
    '''  that all messages are related to properties on "objectA"
    '''  if that object contains other objects then they are
    '''  identified by a depth like this:
    ''' 
    '''  "objectA.SubObj1.SubObj2" 
    '''  where "objectA" is the name of the object passed
    '''        to the Validator.Validate method
    '''  and   "SubObj1" is a property on ObjectA that contains
    '''        another object
    '''  and   "SubObj2" is a property on SubObj1 that contains
    '''        another object
    ''' </summary>
    ''' <remarks></remarks>
    Private _Prefix As String = ""
    ''' <summary>
    ''' Validate saves this value, extends it, and restores it around each recursive call.
    ''' Whatever value it holds when AddMessage runs is what gets stamped on that message, so
    ''' top-level members get bare names.
    ''' </summary>
    Public Property Prefix() As String
        Get
            Return _Prefix
        End Get
        Set(ByVal value As String)
            _Prefix = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current Prefix into the new message when it is added, so later Prefix changes
    ''' leave earlier messages untouched. Nothing stops the same property and text from being
    ''' added twice.
    ''' </summary>
    Public Sub AddMessage(ByVal PropertyName As String, ByVal Message As String)
        Dim msg As New ValidationMessage          'create an object to store the message
        msg.SetPropWithPrefix(Prefix, PropertyName)
        msg.Message = Message
        Me.Add(msg)                             'add it to the list
    End Sub

End Class

''' <summary>
''' CheckMember looks for this contract on member attributes. IsValid gets the raw member value,
''' which may be Nothing, and Message is read only after IsValid returns False, so an
''' implementation may build its text from state set during IsValid.
''' </summary>
Public Interface IValidation
    Function IsValid(ByVal val As Object) As Boolean
    Property Message() As String
End Interface

''' <summary>
''' Perform validation on an object and get message
''' </summary>
''' <remarks></remarks>
Public Class Validator

    ''' <summary>
    ''' Given an object and a member name this method
    '''  returns the MemberInfo object referred to by the
    '''  member name
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <param name="MemberName"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' Can also look inside related objects.  Use a dot (".")
    '''  to separate properties or fields.  For example:
    '''  Obj.SubObj.prop1
    '''  Represents Obj containing SubObj which contains "prop1"
    '''  
    ''' </remarks>
    Public Shared Function GetMemberInfo(ByVal obj As Object, ByVal MemberName As String) As MemberInfo
        ' Walks a dotted path such as "Customer.Address.Zip". It resolves each name on the
        ' current object and reads that member's value to move one level down, but it never
        ' reads the last member, so that member's getter is not called.
        Dim mem As MemberInfo = Nothing                 'initialize result to nothing
        Dim proplist() As String 'split up property 
        Dim o As Object                 'temporary object holder
        'split up names separated by periods
        proplist = MemberName.Split("."c)
        'initialize object to use for gettings props and fields
        o = obj
        For i As Integer = 0 To UBound(proplist)        'iterate thru names
            ' GetMember with no binding flags finds public instance and static members, and
            ' (0) takes the first one. A name that does not exist gives an empty array, so
            ' indexing it throws. If an earlier step yields Nothing, o.GetType throws.
            mem = o.GetType.GetMember(proplist(i))(0)  'get a MemberInfo (should be the first one)
            ' Leaving here keeps mem pointing at the last name's member without evaluating its
            ' value, which is the whole difference from GetMemberValue.
            If i = UBound(proplist) Then Exit For       'quit when we reach the last one
            'case it's a property
            If mem.MemberType = MemberTypes.Property Then
                'get the member's value and make it the current object
                o = CType(mem, PropertyInfo).GetValue(o, Nothing)
                'case it's a field
            ElseIf mem.MemberType = MemberTypes.Field Then
                'get the member's value and make it the current object
                o = CType(mem, FieldInfo).GetValue(o)
            End If
        Next
        ' Split always returns at least one name, so the loop has run at least once and mem
        ' holds the member for the last name in the path.
        Return mem                                      'return the ending MemberInfo
    End Function
    ''' <summary>
    ''' Returns the value of a member
    ''' </summary>
    ''' <param name="Obj"></param>
    ''' <param name="MemberName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetMemberValue(ByVal obj As Object, ByVal MemberName As String) As Object
        ' Same walk as GetMemberInfo, except that every level, including the last, is read.
        ' For "Customer.Address.Zip" the result is the Zip value itself, not its MemberInfo.
        Dim mem As MemberInfo = Nothing                 'initialize result to nothing
        Dim proplist() As String 'split up property 
        Dim o As Object                 'temporary object holder
        'split up names separated by periods
        proplist = MemberName.Split("."c)
        'initialize object to use for gettings props and fields
        o = obj
        For i As Integer = 0 To UBound(proplist)        'iterate thru names
            ' A member that is neither a property nor a field, such as a method, leaves o
            ' unchanged, so the next name is looked up on the same object.
            mem = o.GetType.GetMember(proplist(i))(0)  'get a MemberInfo (should be the first one)
            'case it's a property
            If mem.MemberType = MemberTypes.Property Then
                'get the member's value and make it the current object
                o = CType(mem, PropertyInfo).GetValue(o, Nothing)
                'case it's a field
            ElseIf mem.MemberType = MemberTypes.Field Then
                'get the member's value and make it the current object
                o = CType(mem, FieldInfo).GetValue(o)
            End If
        Next
        Return o                                        'return the ending object (the value)
    End Function

    ''' <summary>
    ''' Runs every IValidation attribute on one member, inherited ones included, against the
    ''' given value. Each failing attribute adds its own message under mem.Name plus the list's
    ''' current Prefix, so one value can produce several messages. Exceptions thrown by IsValid,
    ''' such as a failed conversion, are not caught here.
    ''' </summary>
    Private Shared Sub CheckMember(ByVal mem As MemberInfo, ByVal value As Object, ByVal msgs As MessageList)
        'get the custom attributes
        Dim att As IValidation
        For Each o As Object In mem.GetCustomAttributes(True)
            'check for IValidation interface
            'if it has one then it's a data checking attribute
            If GetType(IValidation).IsAssignableFrom(o.GetType) Then
                att = CType(o, IValidation)
                'if the object is invalid, add a message
                If Not att.IsValid(value) Then
                    ' Message is read after IsValid so that attributes which record the
                    ' checked value can show it in their default text.
                    msgs.AddMessage(mem.Name, att.Message)
                End If
            End If
        Next
    End Sub

    'objects whose members are being walked on this thread, outermost first
    <ThreadStatic()> Private Shared _Path As List(Of Object)

    'true when o is Obj or one of the objects being walked above it
    Private Shared Function IsOnPath(ByVal Obj As Object, ByVal o As Object) As Boolean
        If _Path Is Nothing Then _Path = New List(Of Object)
        If o Is Nothing Then Return False
        For Each p As Object In _Path
            If p Is o OrElse (o.GetType.IsValueType AndAlso o.Equals(p)) Then Return True
        Next
        Return Obj Is o OrElse (o.GetType.IsValueType AndAlso o.Equals(Obj))
    End Function

    'validates the child of Obj, unless it is on the path, with Obj on the path meanwhile
    Private Sub ValidateChild(ByVal Obj As Object, ByVal child As Object, ByVal Messages As MessageList)
        If IsOnPath(Obj, child) Then Return
        _Path.Add(Obj)
        Try
            Validate(child, Messages)
        Finally
            _Path.RemoveAt(_Path.Count - 1)
        End Try
    End Sub

    ''' <summary>
    ''' Checks every public instance property and field of Obj. For each one it reads the value,
    ''' recurses into values whose type shares Obj's namespace, evaluates attributes on writable
    ''' properties and on all fields, and recurses into each element of enumerable members other
    ''' than strings. It then runs Obj's CheckData methods. All messages land in one shared list
    ''' whose Prefix tracks the path from the root object.
    ''' </summary>
    Public Function Validate(ByVal Obj As Object, Optional ByVal Messages As MessageList = Nothing) As MessageList
        Dim members() As MemberInfo                         'holds all public members on the provided object
        Dim memb As MemberInfo                              'a member
        Dim StoredNamespace As String                       'used to store the current prefix in the message list
        Dim ObjType As Type                                 'type of the object being checked
        Dim TypeOfMember As Type                            'used to store the data type of the property or field
        Dim NS As String                                    'just used to store the namespace value
        Dim prop As PropertyInfo                            'property info for the member
        Dim fld As FieldInfo                                'field info for the member
        Dim ismethod As Boolean                             'whether the member's attributes are checked
        Dim o As Object                                     'used to store the member's value

        'initialize the list to hold the messages
        If Messages Is Nothing Then
            ' A new list is created only on the outermost call. Recursive calls pass the same
            ' list in, so every message ends up in one place.
            Messages = New MessageList
        End If

        'if no object to check, return
        If Obj Is Nothing Then Return Messages

        'let's get the object's type
        ObjType = Obj.GetType()
        '
        ' gather list of properties and fields in Obj's type, recursing into each
        ' and check them against any IValidation attributes that are applied to them
        '
        'get list of public members of this object that aren't static
        members = ObjType.GetMembers(BindingFlags.Instance Or BindingFlags.Public)  'get the members
        ' Indexed properties are skipped because GetValue is called with no index arguments.
        ' Members whose read throws are skipped entirely, so their attributes are never
        ' checked.
        For Each memb In members                                        'check each member
            'case it's a property
            If memb.MemberType = MemberTypes.Property Then
                prop = CType(memb, PropertyInfo)
                'if it contains a parameter then skip it
                If prop.GetIndexParameters.Count > 0 Then Continue For
                'get the type of the property 
                TypeOfMember = prop.PropertyType
                Try
                    ' A throwing getter or a property without a getter makes GetValue throw,
                    ' and the Catch below then skips the property.
                    o = prop.GetValue(Obj, Nothing)                      'get the value
                Catch ex As Exception
                    Continue For                        'skip properties that can't be read
                End Try
                'check the attributes only if the property can be written to
                ismethod = prop.CanWrite
                'case it's a field
            ElseIf memb.MemberType = MemberTypes.Field Then
                fld = CType(memb, FieldInfo)
                TypeOfMember = fld.FieldType
                Try
                    o = fld.GetValue(Obj)                      'get the value
                Catch ex As Exception
                    Continue For                        'skip fields that can't be read
                End Try
                'fields are always checked
                ismethod = True
            Else
                'in all other cases skip the member
                Continue For
            End If
            ' Recursion is limited to types that share Obj's namespace. For example, an Order
            ' whose Customer property is of a type in Order's namespace is walked, but a
            ' String or Double property (namespace System) is not, unless Obj's own type is in
            ' System.
            NS = TypeOfMember.Namespace 'get the namespace
            'if the member's type is in the object's namespace
            ' then check the member's object too
            If NS = ObjType.Namespace And Not o Is Nothing Then
                ' Saves the path, appends the member name (for example "" plus Customer gives
                ' "Customer"), recurses, and then restores the path so sibling members keep
                ' the original prefix. An error on Zip inside Customer is therefore reported
                ' as "Customer.Zip".
                StoredNamespace = Messages.Prefix
                'add the member name to the path stored in the message list
                Messages.Prefix = CStr(IIf(Messages.Prefix.Length <> 0, Messages.Prefix & "." & memb.Name, memb.Name))
                ValidateChild(Obj, o, Messages)   'make recursive call to check the object properties
                Messages.Prefix = StoredNamespace
            End If
            ' The member's own attributes run after any recursion into its value, so messages
            ' about child members come before messages about the member itself.
            If ismethod Then
                CheckMember(memb, o, Messages)                                 'check attribs on the member
            End If
            '
            ' gather list of items in any lists/arrays held by the member
            '  and recurse into each one of them
            'case it's a collection
            If GetType(Collections.IEnumerable).IsAssignableFrom(TypeOfMember) And _
                Not GetType(String).IsAssignableFrom(TypeOfMember) And Not o Is Nothing Then
                ' String is excluded because it is enumerable as characters. A member that is
                ' both in Obj's namespace and enumerable is walked both as an object and
                ' element by element.
                Dim cont As Collections.IEnumerable = CType(o, Collections.IEnumerable)
                ' The element position shown in the path counts from 0 and advances for every
                ' element, including Nothing ones that Validate ignores.
                Dim i As Integer = 0

                For Each objx As Object In cont         'iterate thru list
                    ' Each element gets a path such as "Order.Lines(2)" built from the saved
                    ' prefix. The prefix is put back after the element so that the next
                    ' element starts from the same base.
                    StoredNamespace = Messages.Prefix
                    If Messages.Prefix.Length <> 0 Then
                        Messages.Prefix &= "."
                    End If
                    Messages.Prefix &= String.Format("{0}({1})", memb.Name, i)

                    ValidateChild(Obj, objx, Messages)             'recursive call to validate elements of list
                    Messages.Prefix = StoredNamespace
                    i += 1

                Next
            End If
        Next

        '
        ' now run all methods that have the CheckData attribute applied to them
        '
        RunCheckMethods(Obj, Messages)

        'return the list of messages
        Return Messages

    End Function

    ''' <summary>
    ''' Tests a candidate value against one member's attributes without assigning it, and does
    ''' no recursion and no CheckData calls. For "Customer.Address.Zip" the prefix becomes
    ''' "Customer.Address", so messages read "Customer.Address.Zip".
    ''' </summary>
    Public Function Validate(ByVal Obj As Object, ByVal MemberName As String, ByVal value As Object) As MessageList

        Dim msgs As New MessageList
        Dim m As MemberInfo
        Dim prefix As String = ""
        Dim proplist() As String = MemberName.Split("."c)

        For i As Integer = 0 To UBound(proplist) - 1
            ' The Integer Length is converted to Boolean here, so any non-zero length counts
            ' as True and a dot separator is added.
            If prefix.Length Then
                prefix &= "." & proplist(i)
            Else
                prefix = proplist(i)
            End If
        Next
        msgs.Prefix = prefix
        ' Resolving the member reads the live values of every intermediate member, so those
        ' must not be Nothing on Obj.
        m = GetMemberInfo(Obj, MemberName)
        ' A conversion failure inside an attribute, such as CDbl on text like "abc", becomes a
        ' single wrong-type message. Messages from attributes checked before that one are
        ' kept, and other exception types still propagate.
        Try
            CheckMember(m, value, msgs)
        Catch ex As InvalidCastException
            msgs.AddMessage(m.Name, "The value is the wrong type.")
        End Try
        Return msgs

    End Function

    Public Function Validate(ByVal Obj As Object, ByVal MemberName As String) As MessageList
        ' Checks the member's current stored value. The path is walked twice, once to read the
        ' value and once to find the MemberInfo.
        Return Validate(Obj, MemberName, GetMemberValue(Obj, MemberName))
    End Function
    ''' <summary>
    ''' Finds all methods on an object with the CheckData attribute applied
    '''  and executes them, passing a MessageList parameter
    ''' </summary>
    ''' <param name="Obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function RunCheckMethods(ByVal Obj As Object, Optional ByVal Messages As MessageList = Nothing) As MessageList
        'this holds a list of all the public methods in Obj's type
        Dim methods() As MethodInfo
        ' Each marked method is called with the same single-element argument array holding
        ' Messages. A marked method must therefore accept exactly one parameter that a
        ' MessageList can be passed to, or Invoke throws.
        Dim meth As MethodInfo                  'loop thru the methods in the list
        Dim result As Object                    'the "return value" (no return in subs)
        Dim params() As Object                  'objects that are paramters to be passed to the method

        If Messages Is Nothing Then
            Messages = New MessageList
        End If

        ' Obj must not be Nothing here. Validate guards against this, but direct callers must
        ' do so themselves.
        Dim objtype As System.Type = Obj.GetType
        'fill the parameter list
        params = New Object() {Messages}
        ' GetMethods returns public instance and static methods, inherited ones included.
        ' Anything a marked method throws comes back wrapped by Invoke, and its return value
        ' is ignored. Its messages carry whatever Prefix the list has at that moment, which is
        ' the object's path when called from Validate.
        methods = objtype.GetMethods
        'iterate thru the method members
        For Each meth In methods
            'if it indeed is a method to check data...
            If meth.GetCustomAttributes(GetType(CheckDataAttribute), True).Count Then
                'call the method, passing the MessageList object
                result = meth.Invoke(Obj, params)
            End If
        Next

        ' The list passed in is the one returned, so a caller-supplied list comes back with
        ' the check methods' messages added to it.
        Return Messages

    End Function

End Class
