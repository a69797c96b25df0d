''' <summary>
''' ini File Module
''' </summary>
Public Class ModINI
#Region "the ini File Function Prototypes"

    Private Declare Function GetPrivateProfileString Lib "kernel32" _
    Alias "GetPrivateProfileStringA" _
    (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, _
    ByVal lpDefault As String, _
    ByVal lpReturnedString As String, _
    ByVal nSize As Integer, _
    ByVal lpFileName As String) As Integer

    Private Declare Function WritePrivateProfileString Lib "kernel32" _
    Alias "WritePrivateProfileStringA" _
    (ByVal lpApplicationName As String, _
    ByVal lpKeyName As String, _
    ByVal lpString As String, _
    ByVal lpFileName As String) As Integer

#End Region
    ''' <summary>
    ''' Get the string from selected section and entry in ini file
    ''' </summary>
    ''' <param name="section">Section in ini file to read from</param>
    ''' <param name="Entry">Variable in ini file to read value from</param>
    ''' <param name="strDefault">Default value</param>
    ''' <param name="Filename">Path of the ini file</param>
    Public Function ReadINI(ByVal section As String, ByVal Entry As String, _
    ByVal strDefault As String, _
    ByVal Filename As String) As String
        Dim Buffer As String
        ' A 1024-character buffer holds at most 1023 characters of value plus the null; longer
        ' values come back cut short.
        Buffer = New String(CChar(vbNullChar), 1024)

        ' When the section or entry is missing, strDefault is copied into Buffer.
        GetPrivateProfileString(section, Entry, strDefault, _
                                Buffer, Buffer.Length, Filename)

        ' The API ends the value with a null, so cutting before the first null gives the text,
        ' e.g. "abc" finds the null at 4 and returns Left(Buffer, 3).
        Return Left(Buffer, _
            InStr(Buffer, vbNullChar) - 1)
    End Function
    ''' <summary>
    ''' Writes the string value in the selected entry of selected section of ini file
    ''' </summary>
    ''' <param name="section">Section in ini file to write to</param>
    ''' <param name="Entry">Variable to write the value</param>
    ''' <param name="NewString">New String to write</param>
    ''' <param name="Filename">Ini file path</param>
    Public Sub writeINI(ByVal section As String, _
    ByVal Entry As String, _
    ByVal NewString As String, _
    ByVal Filename As String)
        ' The API's result is discarded, so a failed write is not reported.
        WritePrivateProfileString(section, Entry, NewString, Filename)
    End Sub

End Class
