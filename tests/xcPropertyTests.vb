Imports xcProperty

Public Class xcPropertyTests
    <Test>
    Public Sub NewHoldsAluminiumDefaultsAndCopyTakesAllButVer()
        Dim pre As New xcProperty.xcProperty
        ' A new instance starts with these defaults.
        Assert.AreEqual({"铝材", "v1"}, {pre.maIndex, pre.Ver})
        Assert.AreEqual({85.4, 49.6, 1.4, 70000.0}, {pre.maFa, pre.maT, pre.maBh, pre.maE})
        ' The settings class is found by name through reflection, and its Default instance must
        ' not be Nothing.
        Assert.IsNotNull(GetType(xcPropertySorter).Assembly.GetType("xcProperty.My.MySettings").GetProperty("Default").GetValue(Nothing), "My.Settings")

        pre.maIndex = "钢材"
        pre.xcImage = New Byte() {1, 2}
        Dim value As Double = 0
        ' Each Double property gets a distinct value 1, 2, 3… in reflection order, so a swapped or
        ' skipped field in the copy would show up.
        For Each p As Reflection.PropertyInfo In GetType(xcProperty.xcProperty).GetProperties()
            If p.PropertyType Is GetType(Double) Then
                value += 1
                p.SetValue(pre, value)
            End If
        Next
        ' In the copy every public property must equal the source's except Ver, which stays
        ' Nothing.
        Dim copy As New xcProperty.xcProperty(pre)
        For Each p As Reflection.PropertyInfo In GetType(xcProperty.xcProperty).GetProperties()
            If p.Name = "Ver" Then
                Assert.IsNull(copy.Ver)
            Else
                Assert.AreEqual(p.GetValue(pre), p.GetValue(copy), p.Name)
            End If
        Next
    End Sub

    <Test>
    Public Sub ConverterListsBrowsablePropertiesInPropertyOrder()
        Dim xc As New xcProperty.xcProperty
        Dim converter As TypeConverter = TypeDescriptor.GetConverter(xc)
        Assert.IsInstanceOf(Of xcPropertySorter)(converter)
        ' Only browsable properties are requested, and the expected array fixes both which ones
        ' appear and their order.
        Dim names As String() = converter.GetProperties(Nothing, xc, New Attribute() {BrowsableAttribute.Yes}).Cast(Of PropertyDescriptor).Select(Function(p) p.Name).ToArray()
        Assert.AreEqual({"maIndex", "maT", "maFa", "maBh", "maE", "Ix", "Iy", "Wx1", "Wx2", "Wy1", "Wy2", "Sx1", "Sx2", "Sy1", "Sy2", "Area"}, names)
    End Sub

    <Test>
    Public Sub PairsCompareByOrderAlone()
        Dim pair As New PropertyOrderPair("b", 10)
        ' Only the order number decides: 10 against 11 is negative even though "b" sorts after
        ' "a".
        Assert.Less(pair.CompareTo(New PropertyOrderPair("a", 11)), 0)
        Assert.Greater(pair.CompareTo(New PropertyOrderPair("c", 9)), 0)
        Assert.AreEqual(0, pair.CompareTo(New PropertyOrderPair("a", 10)))
        ' Nothing compares as -1, while an argument that is not a pair throws ArgumentException.
        Assert.AreEqual(-1, pair.CompareTo(Nothing))
        Assert.Throws(Of ArgumentException)(Sub() pair.CompareTo("b"))
    End Sub
End Class
