' Joins a directory and file name into a full path, returning it only when the directory and the
' resulting file both exist; otherwise a message box is shown and Nothing is returned.
Imports System
Imports MapWinGIS
Public Class Utilities
    Public Function CombinePath(path As String, filename As String) As String
        Try
            If Not System.IO.Directory.Exists(path) Then
                MessageBox.Show("Path" + path + " is not a valid directory!", System.Windows.Forms.Application.ProductName)
                Return Nothing
            Else
                Dim filepath As String = System.IO.Path.Combine(path, filename)
                If Not System.IO.File.Exists(filepath) Then
                    MessageBox.Show("File " + filepath + " does not exits!", System.Windows.Forms.Application.ProductName)
                    Return Nothing
                Else
                    Return filepath
                End If
            End If

        Catch ex As Exception
            ' Exceptions, such as a null file name reaching Path.Combine, also yield Nothing, so
            ' callers must test the result.
            MessageBox.Show("Error in combining paths!", System.Windows.Forms.Application.ProductName)
            Return Nothing

        End Try
    End Function


End Class
