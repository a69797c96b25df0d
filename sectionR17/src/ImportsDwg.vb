Option Strict Off
Option Explicit On

Imports xcProperty
Imports Microsoft.VisualBasic
Imports Autodesk.AutoCAD
''' <summary>
''' Reads 2D lines and rectangles from the active drawing of an already running AutoCAD. Callers
''' should check hasRun before reading getObjs, because acDoc stays Nothing when the constructor
''' cannot attach.
''' </summary>
Public Class ImportsDwg
	'导出AUTO CAD图形
    '定义线段结构
    Private Structure sLine
        ''' <summary>
        ''' Holds the entity's Handle, so each entry can be matched back to its drawing object.
        ''' </summary>
        Public shapeIndex As String
        ''' <summary>
        ''' Only X and Y are kept, so any Z coordinate is dropped, and PointF narrows each value to
        ''' Single.
        ''' </summary>
        Public startPoint As PointF
        Public endPoint As PointF
    End Structure
    '定义矩形结构
    Private Structure sRect
        Public shapeIndex As String
        Public leftPoint As PointF
        Public RightPoint As PointF
    End Structure
    Dim acCad As Autodesk.AutoCAD.Interop.AcadApplication
    Dim acDoc As Autodesk.AutoCAD.Interop.AcadDocument
    Private m_hasRun As Boolean = False '初始化参数
    ''' <summary>
    ''' ArrayList is untyped, so items are stored boxed and must be cast back to sLine or sRect on
    ''' reading.
    ''' </summary>
    Private lineList As New ArrayList
    ''' <summary>
    ''' Both lists are cleared and refilled on every read of getObjs, so they reflect only the
    ''' latest scan.
    ''' </summary>
    Private rectList As New ArrayList
    Private localP As New PointF

    Sub New()
        '连接AUTOCAD
        Try
            ' The attach succeeds only if AutoCAD is already running. Otherwise m_hasRun stays False.
            acCad = GetObject(, "AutoCAD.Application.17")
            acDoc = acCad.ActiveDocument
            m_hasRun = True
        Catch
            '提示
            MsgBox("导出图形,请先运行Auto CAD!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "系统提示")
            m_hasRun = False
        End Try

    End Sub
	
	Public ReadOnly Property hasRun() As Boolean 
        Get 
                 Return m_hasRun
        End Get
    End Property
    ''' <summary>
    ''' Each read rescans ModelSpace and rebuilds both lists. It returns one text line per line or
    ''' rectangle, in iteration order, and skips every other entity type.
    ''' </summary>
    Public ReadOnly Property getObjs() As String
        Get
            Dim oRectObj As Autodesk.AutoCAD.Interop.AcadRectangle
            Dim oLineObj As Autodesk.AutoCAD.Interop.AcadLine
            Dim objs As String = ""
            lineList.Clear()
            rectList.Clear()
            ' acDoc is Nothing if the constructor failed, so this throws unless hasRun is True.
            For Each acObj As Object In acDoc.ModelSpace
                If TypeOf acObj Is Autodesk.AutoCAD.Interop.AcadLine Then
                    oLineObj = acObj
                    Dim nLine As New sLine
                    nLine.shapeIndex = oLineObj.Handle
                    ' StartPoint yields a coordinate array whose indexes 0 and 1 are X and Y. They
                    ' convert implicitly because Option Strict is Off.
                    nLine.startPoint = New PointF(oLineObj.StartPoint(0), oLineObj.StartPoint(1))
                    nLine.endPoint = New PointF(oLineObj.EndPoint(0), oLineObj.EndPoint(1))
                    lineList.Add(nLine)
                    objs &= shapeText("直线", nLine.shapeIndex, nLine.startPoint, nLine.endPoint)
                ElseIf TypeOf acObj Is Autodesk.AutoCAD.Interop.AcadRectangle Then
                    oRectObj = acObj
                    Dim nRect As New sRect
                    nRect.shapeIndex = oRectObj.Handle
                    nRect.leftPoint = New PointF(oRectObj.LeftPoint(0), oRectObj.LeftPoint(1))
                    nRect.RightPoint = New PointF(oRectObj.RightPoint(0), oRectObj.RightPoint(1))
                    rectList.Add(nRect)
                    objs &= shapeText("矩形", nRect.shapeIndex, nRect.leftPoint, nRect.RightPoint)
                End If
            Next
            Return objs
        End Get 
    End Property
    '一个图形一行:种类,句柄和两个点
    Private Function shapeText(ByVal kind As String, ByVal shapeIndex As String, ByVal p1 As PointF, ByVal p2 As PointF) As String
        ' For example, ("K", "2A", (1,2), (3,4.5)) gives "K 2A: (1, 2) - (3, 4.5)" plus CRLF.
        ' Numbers format by the current culture.
        Return kind & " " & shapeIndex & ": (" & p1.X & ", " & p1.Y & ") - (" & p2.X & ", " & p2.Y & ")" & vbCrLf
    End Function

End Class
