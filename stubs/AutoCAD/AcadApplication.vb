' Stand-in for AutoCAD R17 and its interop assembly, which cannot be had here: only the members
' that sectionR17 and the example call. It stands for AutoCAD running with one drawing open, read
' from the plain text file that the environment variable ACAD_DRAWING names, one entity a line:
' "LINE layer x1 y1 x2 y2" or "RECT layer x1 y1 x2 y2". Without ACAD_DRAWING AutoCAD is not
' running, and making an AcadApplication fails as attaching does.

<System.Runtime.InteropServices.ProgId("AutoCAD.Application.17")> _
Public Class AcadApplication
    Private m_ActiveDocument As AcadDocument

    Public Sub New()
        Dim drawing As String = Environ("ACAD_DRAWING")
        If drawing = "" Then
            Throw New InvalidOperationException("AutoCAD is not running (ACAD_DRAWING is not set).")
        End If
        m_ActiveDocument = New AcadDocument(drawing)
    End Sub

    Public ReadOnly Property ActiveDocument() As AcadDocument
        Get
            Return m_ActiveDocument
        End Get
    End Property
End Class

Public Class AcadDocument
    Private m_Layers As New List(Of AcadLayer)
    Private m_ModelSpace As New List(Of Object)

    Friend Sub New(ByVal drawing As String)
        Dim layerNames As New List(Of String) From {"0"}
        For Each entity As String In IO.File.ReadAllLines(drawing)
            Dim fields As String() = entity.Split(New Char() {" "c, vbTab}, StringSplitOptions.RemoveEmptyEntries)
            If fields.Length < 6 Then Continue For
            If Not layerNames.Contains(fields(1)) Then layerNames.Add(fields(1))
            ' Handles are hexadecimal numbers counted from 1 in file order.
            Dim handle As String = Hex(m_ModelSpace.Count + 1)
            Dim first As Double() = {Val(fields(2)), Val(fields(3)), 0}
            Dim second As Double() = {Val(fields(4)), Val(fields(5)), 0}
            If fields(0).ToUpper() = "LINE" Then
                m_ModelSpace.Add(New AcadLine With {.Handle = handle, .StartPoint = first, .EndPoint = second})
            Else
                m_ModelSpace.Add(New AcadRectangle With {.Handle = handle, .LeftPoint = first, .RightPoint = second})
            End If
        Next
        For Each name As String In layerNames
            m_Layers.Add(New AcadLayer With {.Name = name})
        Next
    End Sub

    Public ReadOnly Property Layers() As List(Of AcadLayer)
        Get
            Return m_Layers
        End Get
    End Property

    ''' <summary>
    ''' The drawing's AcadLine and AcadRectangle items in file order.
    ''' </summary>
    Public ReadOnly Property ModelSpace() As List(Of Object)
        Get
            Return m_ModelSpace
        End Get
    End Property
End Class

Public Class AcadLayer
    Public Property Name As String
End Class

Public Class AcadLine
    Public Property Handle As String
    Public Property StartPoint As Double()
    Public Property EndPoint As Double()
End Class

''' <summary>
''' A rectangle given by two opposite corners.
''' </summary>
Public Class AcadRectangle
    Public Property Handle As String
    Public Property LeftPoint As Double()
    Public Property RightPoint As Double()
End Class
