' Stand-in for Windows Script Host's WScript.Shell, which exists only on Windows; CreateObject
' finds it by its ProgId. Windows writes shell links in a binary form: this stand-in keeps the same
' properties in the .lnk file as plain Name=Value lines of its own.
<ProgId("WScript.Shell")>
Public Class WshShell

    ''' <summary>Loads the shortcut at path when the file exists, else starts a new one there.</summary>
    Public Function CreateShortcut(ByVal path As String) As WshShortcut
        Return New WshShortcut(path)
    End Function
End Class

Public Class WshShortcut
    Private ReadOnly FullName As String
    Public Property TargetPath As String = ""
    Public Property WorkingDirectory As String = ""
    Public Property WindowStyle As Integer = 1
    Public Property IconLocation As String = ""

    Public Sub New(ByVal path As String)
        FullName = path
        If Not File.Exists(path) Then Return
        For Each line As String In File.ReadAllLines(path)
            Dim parts As String() = line.Split(New Char() {"="c}, 2)
            If parts.Length <> 2 Then Throw New InvalidDataException(path & " is not a shortcut.")
            Select Case parts(0)
                Case "TargetPath" : TargetPath = parts(1)
                Case "WorkingDirectory" : WorkingDirectory = parts(1)
                Case "WindowStyle" : WindowStyle = Integer.Parse(parts(1))
                Case "IconLocation" : IconLocation = parts(1)
                Case Else : Throw New InvalidDataException(path & " is not a shortcut.")
            End Select
        Next
    End Sub

    ''' <summary>Writes the properties to the shortcut's path.</summary>
    Public Sub Save()
        File.WriteAllLines(FullName, New String() {
            "TargetPath=" & TargetPath,
            "WorkingDirectory=" & WorkingDirectory,
            "WindowStyle=" & WindowStyle,
            "IconLocation=" & IconLocation})
    End Sub
End Class
