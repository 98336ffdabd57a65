' Stand-in for the serial hardware's port list, compiled into the program only off Windows. There
' the runtime lists /dev/tty... devices, never COM1 to COM24; this lists the COMn entries of the
' working folder instead, the pseudo-terminals that comports.sh beside it makes.
Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property Ports As WorkingFolderPorts
            Get
                Return New WorkingFolderPorts
            End Get
        End Property

        Friend Class WorkingFolderPorts

            Public ReadOnly Property SerialPortNames As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
                Get
                    Dim names As New List(Of String)
                    For Each entry As String In IO.Directory.GetFileSystemEntries(IO.Directory.GetCurrentDirectory(), "COM*")
                        Dim name As String = IO.Path.GetFileName(entry)
                        If Text.RegularExpressions.Regex.IsMatch(name, "^COM[0-9]+$") Then names.Add(name)
                    Next
                    Return names.AsReadOnly()
                End Get
            End Property

        End Class

    End Class

End Namespace
