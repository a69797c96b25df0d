' Attaches to an already running AutoCAD instance when constructed and records whether that worked
' in hasRun, so callers can check it before touching the drawing; a failure shows a warning box
' instead of throwing.
Option Strict Off
Option Explicit On

Imports xcProperty
Imports Microsoft.VisualBasic
Imports Autodesk.AutoCAD
Public Class Exportdwg
    '导出AUTO CAD图形
    Dim acCad As Autodesk.AutoCAD.Interop.AcadApplication
    Dim acDoc As Autodesk.AutoCAD.Interop.AcadDocument
    Private m_hasRun As Boolean = False '初始化参数
    Private acXc As New xcProperty.xcProperty
    Sub New()
        '连接AUTOCAD
        Try
            ' GetObject with no path only binds to a running instance, so it throws when none is
            ' registered under this ProgID and control falls to the Catch.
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
End Class
