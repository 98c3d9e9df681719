Imports System.ComponentModel

Public Class StrChoice
    Inherits StringConverter

    ''' <summary>
    ''' Holds the cached drop-down entries. It stays Nothing until GetStandardValues first runs.
    ''' </summary>
    Dim theValues As StandardValuesCollection

    ''' <summary>
    ''' Returning True makes a property grid offer a drop-down for any property using this
    ''' converter; the entries come from GetStandardValues.
    ''' </summary>
    Public Overrides Function GetStandardValuesSupported(
                   ByVal context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Returning True limits the property to the listed values, so the user picks from the
    ''' drop-down and cannot type another string.
    ''' </summary>
    Public Overrides Function GetStandardValuesExclusive(
                   ByVal context As ITypeDescriptorContext) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The list is built on the first call and kept for the life of this converter instance, so
    ''' later table changes do not reach it. The property being edited must carry a
    ''' StrListAttribute.
    ''' </summary>
    Public Overrides Function GetStandardValues(
              ByVal context As ITypeDescriptorContext) As StandardValuesCollection
        If (theValues Is Nothing) Then
            ' The AttributeCollection indexer looks the attribute up by type on the descriptor of
            ' the property now being edited, and the cast exposes its List.
            Dim theList As StrListAttribute = CType(context.PropertyDescriptor.Attributes(GetType(StrListAttribute)), StrListAttribute)
            theValues = New StandardValuesCollection(theList.List)
        End If
        Return theValues
    End Function
End Class

''' <summary>
''' 控制下拉表
''' </summary>
Public Class StrListAttribute
    Inherits Attribute
    ''' <summary>
    ''' Holds one string per table row, in the order the rows are enumerated, filled once in the
    ''' constructor.
    ''' </summary>
    Private theList() As String

    ''' <summary>
    ''' Reads column TableName from every row of table Table in the shared dataset when the
    ''' attribute is created. An empty table gives an empty list.
    ''' </summary>
    Public Sub New(ByVal Table As String, ByVal TableName As String)
        ' The array is sized to the row count before filling: three rows give indices 0 to 2, and
        ' zero rows give Count - 1 = -1, an empty array.
        ReDim theList(EasyDB.StructureKit.GetData.Tables(Table).Rows.Count - 1)
        Dim Row As DataRow
        Dim i As Integer = 0
        ' i tracks the next free slot, so each row fills the slot matching its position in the
        ' enumeration.
        For Each Row In EasyDB.StructureKit.GetData.Tables(Table).Rows
            ' DBNull.ToString yields an empty string, so a null cell becomes an empty entry rather
            ' than an error.
            theList(i) = Row.Item(TableName).ToString
            i += 1
        Next
        theList = List
    End Sub
    Public ReadOnly Property List() As String()
        Get
            Return theList
        End Get
    End Property
End Class
''' <summary>
''' 可以修改属性名称
''' </summary>
<AttributeUsage(AttributeTargets.Property)>
Public Class CustomDisplayNameAttribute
    Inherits Attribute

    ''' <summary>
    ''' Starts as an empty string, which DisplayName treats as "no custom name" and falls back to
    ''' the property's own name.
    ''' </summary>
    Private m_DisplayName As String = ""

    Public Sub New(displayName As String)
        m_DisplayName = displayName
    End Sub

    ''' <summary>
    ''' BasePropertyDescriptor reads the display name through ToString, so this must keep
    ''' returning it.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return m_DisplayName
    End Function
    ''' <summary>
    ''' Returns the same text as ToString; both read the one field set by the constructor.
    ''' </summary>
    Public ReadOnly Property ChineseChar() As String
        Get
            Return m_DisplayName
        End Get
    End Property
End Class


''' <summary>
''' Wraps a descriptor so the grid shows the CustomDisplayName text. Every other member passes
''' straight through.
''' </summary>
Public Class BasePropertyDescriptor
    Inherits PropertyDescriptor

    ''' <summary>
    ''' The wrapped descriptor. Every member except DisplayName forwards to it.
    ''' </summary>
    Dim baseDescriptor As PropertyDescriptor

    Public Sub New(basePropertyDescriptor As PropertyDescriptor)
        ' The base constructor copies the name and attributes of the wrapped descriptor, so this
        ' wrapper reports the same identity to the framework.
        MyBase.New(basePropertyDescriptor)
        Me.baseDescriptor = basePropertyDescriptor
    End Sub

    Public Overrides Function CanResetValue(component As Object) As Boolean
        Return Me.baseDescriptor.CanResetValue(component)
    End Function

    Public Overrides ReadOnly Property ComponentType As Type
        Get
            Return Me.baseDescriptor.ComponentType
        End Get
    End Property

    ''' <summary>
    ''' For a property named Width tagged CustomDisplayName("Column width"), the loop finds the
    ''' attribute and returns "Column width". Without the tag, or with an empty text, it returns
    ''' "Width".
    ''' </summary>
    Public Overrides ReadOnly Property DisplayName As String
        Get
            Dim theDisplayName As String = ""

            ' The first CustomDisplayNameAttribute found wins; an empty one falls back to the
            ' property name.
            For Each attr As Attribute In Me.baseDescriptor.Attributes
                ' TryCast yields Nothing for every other attribute type, so only the custom
                ' display-name attribute stops the loop.
                Dim theChineseNameAttribute As CustomDisplayNameAttribute = TryCast(attr, CustomDisplayNameAttribute)
                If theChineseNameAttribute IsNot Nothing Then
                    theDisplayName = attr.ToString()
                    Exit For
                End If
            Next

            If theDisplayName.Length = 0 Then
                Return Me.baseDescriptor.Name
            Else
                Return theDisplayName
            End If

        End Get
    End Property

    Public Overrides ReadOnly Property Description As String
        Get
            Return Me.baseDescriptor.Description
        End Get
    End Property

    Public Overrides ReadOnly Property Name As String
        Get
            Return Me.baseDescriptor.Name
        End Get
    End Property

    ''' <summary>
    ''' GetPropertyOwner returns the object itself, so the component passed here is that object, and
    ''' the value is read straight from it.
    ''' </summary>
    Public Overrides Function GetValue(component As Object) As Object
        Return Me.baseDescriptor.GetValue(component)
    End Function

    Public Overrides ReadOnly Property IsReadOnly As Boolean
        Get
            Return Me.baseDescriptor.IsReadOnly
        End Get
    End Property

    Public Overrides ReadOnly Property PropertyType As Type
        Get
            Return Me.baseDescriptor.PropertyType
        End Get
    End Property

    Public Overrides Sub ResetValue(component As Object)
        Me.baseDescriptor.ResetValue(component)
    End Sub

    Public Overrides Sub SetValue(component As Object, value As Object)
        Me.baseDescriptor.SetValue(component, value)
    End Sub

    Public Overrides Function ShouldSerializeValue(component As Object) As Boolean
        Return Me.baseDescriptor.ShouldSerializeValue(component)
    End Function
End Class
''' <summary>
''' Shows the object's properties through BasePropertyDescriptor, so the grid uses the
''' CustomDisplayName texts.
''' </summary>
Public Class CustomDisplayNameBaseObject
    Implements ICustomTypeDescriptor

    ''' <summary>
    ''' The final True tells TypeDescriptor to skip this ICustomTypeDescriptor implementation.
    ''' Without it, the call would route back into this method and recurse without end. Each
    ''' property found is wrapped so the grid sees the custom display name.
    ''' </summary>
    Public Function GetProperties(attributes() As Attribute) As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
        ' A collection built from Nothing starts empty and stays writable, so the wrapped
        ' descriptors can be added to it.
        Dim wrapped As New PropertyDescriptorCollection(Nothing)
        For Each pd As PropertyDescriptor In TypeDescriptor.GetProperties(Me, attributes, True)
            wrapped.Add(New BasePropertyDescriptor(pd))
        Next
        Return wrapped
    End Function

    Public Function GetProperties() As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
        ' Passing Nothing applies no attribute filter, so every property is returned and wrapped.
        Return GetProperties(Nothing)
    End Function

    ''' <summary>
    ''' This and the following members pass True for the same reason as GetProperties: they fetch
    ''' the default type information without re-entering this implementation.
    ''' </summary>
    Public Function GetAttributes() As AttributeCollection Implements ICustomTypeDescriptor.GetAttributes
        Return TypeDescriptor.GetAttributes(Me, True)
    End Function

    Public Function GetClassName() As String Implements ICustomTypeDescriptor.GetClassName
        Return TypeDescriptor.GetClassName(Me, True)
    End Function

    Public Function GetComponentName() As String Implements ICustomTypeDescriptor.GetComponentName
        Return TypeDescriptor.GetComponentName(Me, True)
    End Function

    Public Function GetConverter() As TypeConverter Implements ICustomTypeDescriptor.GetConverter
        Return TypeDescriptor.GetConverter(Me, True)
    End Function

    Public Function GetDefaultEvent() As EventDescriptor Implements ICustomTypeDescriptor.GetDefaultEvent
        Return TypeDescriptor.GetDefaultEvent(Me, True)
    End Function

    Public Function GetDefaultProperty() As PropertyDescriptor Implements ICustomTypeDescriptor.GetDefaultProperty
        Return TypeDescriptor.GetDefaultProperty(Me, True)
    End Function

    Public Function GetEditor(editorBaseType As Type) As Object Implements ICustomTypeDescriptor.GetEditor
        Return TypeDescriptor.GetEditor(Me, editorBaseType, True)
    End Function

    Public Function GetEvents(attributes() As Attribute) As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, attributes, True)
    End Function

    Public Function GetEvents() As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, True)
    End Function

    Public Function GetPropertyOwner(pd As PropertyDescriptor) As Object Implements ICustomTypeDescriptor.GetPropertyOwner
        ' Every descriptor is owned by this object, so grid reads and writes through
        ' BasePropertyDescriptor land on it.
        Return Me
    End Function
End Class
''' <summary>
''' Adds no members of its own. It inherits the wrapped-descriptor behaviour, so any properties
''' declared on a subclass show their CustomDisplayName texts in the grid.
''' </summary>
Public Class NTPropertyList
    Inherits CustomDisplayNameBaseObject

End Class
