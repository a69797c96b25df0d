' Holds a profile's section values and material design values as editable properties, and puts
' them in a set order for display. The TypeConverter attribute on xcProperty sends property
' listing through xcPropertySorter. The sorter reads each property's PropertyOrderAttribute
' number, pairs it with the property name in a PropertyOrderPair, and sorts the names by those
' numbers. Material properties carry orders 10 to 15 and section properties 20 to 30, so material
' data is listed first. The parameterless constructor fills in material defaults, and the other
' constructor copies the values of an existing instance.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Resources
''' <summary>
''' Attaching the converter here means any host that asks TypeDescriptor for this type's properties
''' through its converter gets them in PropertyOrder sequence instead of the default sequence.
''' </summary>
<System.ComponentModel.TypeConverter(GetType(xcPropertySorter))> _
Public Class xcProperty
#Region "截面属性"
    ''' <summary>
    ''' These are the backing fields for the section values. The parameterless constructor does not
    ''' set them, so each starts at 0.0 until it is assigned.
    ''' </summary>
    Private m_Ix As Double
    Private m_Iy As Double
    Private m_Wx1 As Double
    Private m_Wx2 As Double
    Private m_Wy1 As Double
    Private m_Wy2 As Double
    Private m_Sx1 As Double
    Private m_Sx2 As Double
    Private m_Sy1 As Double
    Private m_Sy2 As Double
    Private m_Area As Double
    ''' <summary>
    ''' Only the relative size of the PropertyOrder numbers matters. Numbers 20 to 30 keep every
    ''' section value after the material values, which use 10 to 15.
    ''' </summary>
    <PropertyOrder(20), _
     Description("X方向惯性矩Ix(cm^4)"), _
     DisplayName("惯性矩Ix"), _
     Category("截面属性")> _
    Public Property Ix() As Double
        Get
            Return m_Ix
        End Get
        Set(ByVal value As Double)
            m_Ix = value
        End Set
    End Property
    <PropertyOrder(21), _
     Description("Y方向惯性矩Iy(cm^4)"), _
     DisplayName("惯性矩Iy"), _
     Category("截面属性")> _
    Public Property Iy() As Double
        Get
            Return m_Iy
        End Get
        Set(ByVal value As Double)
            m_Iy = value
        End Set
    End Property
    <PropertyOrder(22), _
     Description("X方向抵抗矩一Wx1(cm^3)"), _
     DisplayName("抵抗矩Wx1"), _
     Category("截面属性")> _
    Public Property Wx1() As Double
        Get
            Return m_Wx1
        End Get
        Set(ByVal value As Double)
            m_Wx1 = value
        End Set
    End Property
    <PropertyOrder(23), _
     Description("X方向抵抗矩二Wx2(cm^3)"), _
     DisplayName("抵抗矩Wx2"), _
     Category("截面属性")> _
    Public Property Wx2() As Double
        Get
            Return m_Wx2
        End Get
        Set(ByVal value As Double)
            m_Wx2 = value
        End Set
    End Property
    <PropertyOrder(24), _
     Description("Y方向抵抗矩一Wy1(cm^3)"), _
     DisplayName("抵抗矩Wy1"), _
     Category("截面属性")> _
    Public Property Wy1() As Double
        Get
            Return m_Wy1
        End Get
        Set(ByVal value As Double)
            m_Wy1 = value
        End Set
    End Property
    <PropertyOrder(25), _
     Description("Y方向抵抗矩二Wy2(cm^3)"), _
     DisplayName("抵抗矩Wy2"), _
     Category("截面属性")> _
    Public Property Wy2() As Double
        Get
            Return m_Wy2
        End Get
        Set(ByVal value As Double)
            m_Wy2 = value
        End Set
    End Property
    <PropertyOrder(26), _
     Description("X方向面积矩一Sx1(cm^3)"), _
     DisplayName("面积矩Sx1"), _
     Category("截面属性")> _
    Public Property Sx1() As Double
        Get
            Return m_Sx1
        End Get
        Set(ByVal value As Double)
            m_Sx1 = value
        End Set
    End Property
    <PropertyOrder(27), _
     Description("X方向面积矩二Sx2(cm^3)"), _
     DisplayName("面积矩Sx2"), _
     Category("截面属性")> _
    Public Property Sx2() As Double
        Get
            Return m_Sx2
        End Get
        Set(ByVal value As Double)
            m_Sx2 = value
        End Set
    End Property
    <PropertyOrder(28), _
     Description("Y方向面积矩一Sy1(cm^3)"), _
     DisplayName("面积矩Sy1"), _
     Category("截面属性")> _
    Public Property Sy1() As Double
        Get
            Return m_Sy1
        End Get
        Set(ByVal value As Double)
            m_Sy1 = value
        End Set
    End Property
    <PropertyOrder(29), _
     Description("Y方向面积矩二Sy2(cm^3)"), _
     DisplayName("面积矩Sy2"), _
     Category("截面属性")> _
    Public Property Sy2() As Double
        Get
            Return m_Sy2
        End Get
        Set(ByVal value As Double)
            m_Sy2 = value
        End Set
    End Property
    <PropertyOrder(30), _
     Description("型材截面积A(cm^2)"), _
     DisplayName("截面积"), _
     Category("截面属性")> _
    Public Property Area() As Double
        Get
            Return m_Area
        End Get
        Set(ByVal value As Double)
            m_Area = value
        End Set
    End Property
#End Region
#Region "材料特性"
    ''' <summary>
    ''' The parameterless constructor sets the material kind, while m_xcImage stays Nothing until
    ''' xcImage is assigned.
    ''' </summary>
    Private m_maIndex As String
    Private m_xcImage As Byte()
    <PropertyOrder(10), _
     Description("材料的种类,钢或铝等"), _
     DisplayName("材料种类"), _
     Category("材料特性")> _
    Public Property maIndex() As String
        Get
            Return m_maIndex
        End Get
        Set(ByVal value As String)
            m_maIndex = value
        End Set
    End Property
    Dim m_maT As Double
    <PropertyOrder(11), _
     Description("材料的抗剪设计值(N/mm^2)"), _
     DisplayName("剪力设计值"), _
     Category("材料特性")> _
    Public Property maT() As Double
        Get
            Return m_maT
        End Get
        Set(ByVal value As Double)
            m_maT = value
        End Set
    End Property
    Dim m_maFa As Double
    <PropertyOrder(13), _
     Description("材料的强度设计值(N/mm^2)"), _
     DisplayName("强度设计值"), _
     Category("材料特性")> _
    Public Property maFa() As Double
        Get
            Return m_maFa
        End Get
        Set(ByVal value As Double)
            m_maFa = value
        End Set
    End Property
    Dim m_maBh As Double
    <PropertyOrder(14), _
     Description("材料的抗剪壁厚(mm)"), _
     DisplayName("壁厚"), _
     Category("材料特性")> _
    Public Property maBh() As Double
        Get
            Return m_maBh
        End Get
        Set(ByVal value As Double)
            m_maBh = value
        End Set
    End Property
    Dim m_maE As Double
    <PropertyOrder(15), _
     Description("材料的弹性模量(N/mm^2)"), _
     DisplayName("弹性模量"), _
     Category("材料特性")> _
    Public Property maE() As Double
        Get
            Return m_maE
        End Get
        Set(ByVal value As Double)
            m_maE = value
        End Set
    End Property
    ''' <summary>
    ''' Browsable(False) keeps the raw image bytes out of hosts that honour that attribute when
    ''' listing editable properties.
    ''' </summary>
    <Browsable(False)> _
    Public Property xcImage As Byte()
        Get
            Return m_xcImage
        End Get
        Set(value As Byte())
            m_xcImage = value
        End Set
    End Property
#End Region
    Dim m_Ver As String
    <Browsable(False)> _
    Public Property Ver As String
        Get
            Return m_Ver
        End Get
        Set(value As String)
            m_Ver = value
        End Set
    End Property
    ''' <summary>
    ''' Copies each value field from xcPre through its public getters, so xcPre must not be Nothing.
    ''' Byte() is a reference type, so the new instance and xcPre end up holding the same image
    ''' array rather than two separate arrays.
    ''' </summary>
    Public Sub New(ByVal xcPre As xcProperty)
        With xcPre
            m_Area = .Area
            m_Ix = .Ix
            m_Iy = .Iy
            m_Wx1 = .Wx1
            m_Wx2 = .Wx2
            m_Wy1 = .Wy1
            m_Wy2 = .Wy2
            m_Sx1 = .Sx1
            m_Sx2 = .Sx2
            m_Sy1 = .Sy1
            m_Sy2 = .Sy2
            m_maIndex = .maIndex
            m_xcImage = .xcImage
            m_maT = .maT
            m_maFa = .maFa
            m_maBh = .maBh
            m_maE = .maE
        End With
    End Sub
    ''' <summary>
    ''' These defaults describe an aluminium material: strength design value 85.4, shear design
    ''' value 49.6, wall thickness 1.4 and elastic modulus 70000. The expression 7 * 10 ^ 4
    ''' evaluates as a Double because ^ always yields Double.
    ''' </summary>
    Public Sub New()
        m_maIndex = "铝材"
        m_Ver = "v1"
        m_maFa = 85.4
        m_maT = 49.6
        m_maBh = 1.4
        m_maE = 7 * 10 ^ 4
    End Sub
End Class
''' <summary>
''' This attribute only carries an order number for a property. xcPropertySorter reads it and
''' compares it through PropertyOrderPair, and smaller numbers are listed first.
''' </summary>
<System.AttributeUsage(System.AttributeTargets.Property)> _
Public Class PropertyOrderAttribute
    Inherits Attribute
    Dim m_Order As Integer
    Public Sub New(ByVal order As Integer)
        m_Order = order
    End Sub
    Public ReadOnly Property Order() As Integer
        Get
            Return m_Order
        End Get
    End Property
End Class
Public Class xcPropertySorter
    Inherits ExpandableObjectConverter
    Public Overrides Function GetProperties(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal value As Object, ByVal attributes() As System.Attribute) As System.ComponentModel.PropertyDescriptorCollection
        ' Starts from the descriptor collection for the instance, filtered by whatever attributes
        ' the host passes in.
        Dim properties As System.ComponentModel.PropertyDescriptorCollection = TypeDescriptor.GetProperties(value, attributes)

        Dim valueType As System.Type = value.GetType()
        ' For each descriptor, reflection finds the property with the same name on the runtime
        ' type and takes the Order of its first PropertyOrderAttribute. When no such attribute is
        ' declared, Integer.MaxValue is used, so unnumbered properties fall after every numbered
        ' one.
        Dim pairs As PropertyOrderPair() = properties.Cast(Of System.ComponentModel.PropertyDescriptor).Select(Function(p)
                                                                                                                   Dim propInfo As System.Reflection.PropertyInfo = valueType.GetProperty(p.Name)
                                                                                                                   Dim attrs As PropertyOrderAttribute() = DirectCast(propInfo.GetCustomAttributes(GetType(PropertyOrderAttribute), False), PropertyOrderAttribute())
                                                                                                                   If attrs IsNot Nothing AndAlso attrs.Length > 0 Then
                                                                                                                       Return New PropertyOrderPair(p.Name, attrs(0).Order)
                                                                                                                   Else
                                                                                                                       Return New PropertyOrderPair(p.Name, Integer.MaxValue)
                                                                                                                   End If
                                                                                                               End Function).ToArray()
        ' names is built from the same enumeration in the same sequence as pairs. Index i of both
        ' arrays therefore refers to the same property, and this alignment is what lets Array.Sort
        ' move them together.
        Dim names As String() = properties.Cast(Of System.ComponentModel.PropertyDescriptor).Select(Function(p) p.Name).ToArray()
        ' Array.Sort uses pairs as the keys, compared through PropertyOrderPair.CompareTo, and
        ' applies the same moves to names. For example, orders [20, 10, 30] with names [Ix,
        ' maIndex, Area] become [10, 20, 30] and [maIndex, Ix, Area]. The sort is not stable, so
        ' properties that share an order, such as several at MaxValue, may come out in any
        ' relative sequence.
        Array.Sort(pairs, names)
        ' PropertyDescriptorCollection.Sort returns a new collection that puts the named
        ' descriptors in the given sequence.
        Return properties.Sort(names)
    End Function
End Class
''' <summary>
''' This is a sort key that pairs a property name with its order number. Only the number takes part
''' in comparison, and the name is stored but never compared.
''' </summary>
Public Class PropertyOrderPair
    Implements IComparable
    Dim m_Name As String
    Dim m_Order As Integer
    Public Sub New(ByVal name As String, ByVal order As Integer)
        m_Order = order
        m_Name = name
    End Sub

    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        ' A Nothing comparand returns -1, which ranks this instance before Nothing.
        If obj Is Nothing Then
            Return -1
        End If
        Dim other As PropertyOrderPair = TryCast(obj, PropertyOrderPair)
        ' Any comparand that is not a PropertyOrderPair is rejected with an exception instead of
        ' being ordered.
        If other Is Nothing Then
            Throw New ArgumentException("obj")
        End If
        ' Integer.CompareTo returns only the sign of the difference and never subtracts. Orders at
        ' Integer.MaxValue therefore compare without overflow, and two MaxValue entries compare as
        ' equal.
        Return m_Order.CompareTo(other.m_Order)
    End Function
End Class
