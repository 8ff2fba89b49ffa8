' Stands in for Microsoft.VisualBasic.Compatibility.VB6.FileListBox: a ListBox of the names of the files in Path that match Pattern.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class FileListBox
        Inherits ListBox

        Private _path As String = ""
        Private _pattern As String = "*.*"

        ''' <summary>Folder to list; "\" is read as the platform's separator. Setting it re-reads the list.</summary>
        Public Property Path As String
            Get
                Return _path
            End Get
            Set(value As String)
                _path = If(value, "")
                ReadFiles()
            End Set
        End Property

        ''' <summary>Wildcards such as *.bat, several separated by ";". Setting it re-reads the list.</summary>
        Public Property Pattern As String
            Get
                Return _pattern
            End Get
            Set(value As String)
                _pattern = If(value, "")
                ReadFiles()
            End Set
        End Property

        ''' <summary>Name of the selected file, "" if none.</summary>
        Public ReadOnly Property FileName As String
            Get
                Return If(SelectedIndex < 0, "", Items(SelectedIndex).ToString())
            End Get
        End Property

        ''' <summary>Re-reads the folder, then repaints.</summary>
        Public Overrides Sub Refresh()
            ReadFiles()
            MyBase.Refresh()
        End Sub

        ''' <summary>Lists the folder's matching files; the chosen file stays chosen while it is listed.</summary>
        Private Sub ReadFiles()
            Dim chosen = FileName
            Dim names As New List(Of String)
            Dim folder = _path.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
            Try
                If folder <> "" AndAlso System.IO.Directory.Exists(folder) Then
                    For Each wildcard In _pattern.Split(";"c)
                        If wildcard.Trim() = "" Then Continue For
                        For Each file In New System.IO.DirectoryInfo(folder).GetFiles(wildcard.Trim())
                            If Not names.Contains(file.Name) Then names.Add(file.Name)
                        Next
                    Next
                End If
            Catch ex As Exception When TypeOf ex Is System.IO.IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException
                ' An unreadable folder or a bad pattern lists nothing, as a missing folder does.
            End Try
            names.Sort(StringComparer.OrdinalIgnoreCase)
            BeginUpdate()
            Items.Clear()
            Items.AddRange(names.ToArray())
            EndUpdate()
            SelectedIndex = names.IndexOf(chosen)
        End Sub
    End Class

End Namespace
