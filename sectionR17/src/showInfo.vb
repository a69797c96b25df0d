' Keeps a section ID and attaches to a running AutoCAD instance, recording success in m_hasRun and
' warning the user when no instance is found.
Option Strict Off
Option Explicit On

Imports xcProperty
Imports Microsoft.VisualBasic
Imports Autodesk.AutoCAD
Public Class showInfo
    '连接到AUTO CAD
    Dim acCad As Autodesk.AutoCAD.Interop.AcadApplication
    Dim acDoc As Autodesk.AutoCAD.Interop.AcadDocument
    Private m_hasRun As Boolean = False '初始化参数
    Private acXc As New xcProperty.xcProperty
    Private acID As String
    Sub New(ByVal ID As String)
        '计算截面属性
        Try
            ' The ID is stored before the connection attempt, so it is kept even when AutoCAD is
            ' not running.
            acID = ID
            acCad = GetObject(, "AutoCAD.Application.17")
            acDoc = acCad.ActiveDocument
            m_hasRun = True
        Catch
            '提示
            MsgBox("计算截面特性,请先运行Auto CAD!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "系统提示")
            m_hasRun = False
        End Try
    End Sub

    
End Class
