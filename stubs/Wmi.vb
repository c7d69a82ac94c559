' Stand-in for WMI, the management service of the Windows host, built into the program where WMI is
' not to be had. GetObject("winmgmts:") binds here instead of Visual Basic's GetObject. The instances
' come from the MOF repository file wmi.mof beside the program, in the order they stand there.
Module Wmi

    Function GetObject(ByVal PathName As String) As Object
        Return New WmiService(IO.File.ReadAllLines(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Wmi).Assembly.Location), "wmi.mof")))
    End Function

End Module

Class WmiService

    Private ReadOnly Instanzen As New List(Of WmiObject)

    Sub New(ByVal Zeilen() As String)
        Dim Aktuell As WmiObject = Nothing
        For Each Zeile As String In Zeilen
            Zeile = Zeile.Trim()
            If Zeile.StartsWith("instance of ") Then
                Aktuell = New WmiObject(Mid(Zeile, 13))
                Instanzen.Add(Aktuell)
            ElseIf Aktuell IsNot Nothing AndAlso Zeile.EndsWith(";") AndAlso Zeile <> "};" Then
                Aktuell.Text &= vbTab & Zeile & vbLf
            End If
        Next
    End Sub

    ' "select * from Win32_Name" gives the instances of Win32_Name.
    Function ExecQuery(ByVal Query As String) As List(Of WmiObject)
        Dim Klasse As String = Mid(Query, InStrRev(Query, " ") + 1)
        Return Instanzen.FindAll(Function(o) String.Equals(o.Klasse, Klasse, StringComparison.OrdinalIgnoreCase))
    End Function

End Class

Class WmiObject

    Public ReadOnly Klasse As String
    Public Text As String

    Sub New(ByVal Klasse As String)
        Me.Klasse = Klasse
        Text = vbLf & "instance of " & Klasse & vbLf & "{" & vbLf
    End Sub

    ' The instance as MOF text, as WMI writes it.
    Function getObjectText_() As String
        Return Text & "};" & vbLf
    End Function

End Class
