Imports System.IO
Module DirectoryInfoExtensions

    ''' <summary>
    ''' Copy to another directory
    ''' </summary>
    ''' <param name="aDirectoryInfo"></param>
    ''' <param name="Destination">Directory to be copied to, will be created if it is not exist.</param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub CopyTo(ByVal aDirectoryInfo As DirectoryInfo, ByVal Destination As String)
        ' Counts the whole tree before copying so Total is fixed up front; the running Count
        ' starts at 0 and the root folder is both the sender and the first source.
        CopyTo(aDirectoryInfo, aDirectoryInfo, New DirectoryInfo(Destination), 0, CountFiles(aDirectoryInfo), Nothing)
    End Sub

    ''' <summary>
    ''' Copy to another directory
    ''' </summary>
    ''' <param name="aDirectoryInfo"></param>
    ''' <param name="Destination">Directory to be copied to, will be created if it is not exist.</param>
    ''' <param name="Handler">Notify the execution of current operation</param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Sub CopyTo(ByVal aDirectoryInfo As DirectoryInfo, ByVal Destination As String, ByVal Handler As DirectoryCopyToDelegate)
        ' Same as above, but Handler is called after each copied file; passing Nothing copies
        ' without notifications.
        CopyTo(aDirectoryInfo, aDirectoryInfo, New DirectoryInfo(Destination), 0, CountFiles(aDirectoryInfo), Handler)
    End Sub
    ''' <summary>
    ''' Copy to another directory, if the destination directory is not exist, it will be created.
    ''' </summary>
    ''' <param name="aDirectoryInfo">Current Directory</param>
    ''' <param name="SourceDirectory">Source Directory</param>
    ''' <param name="DestinationDirectory">Destination Directory</param>
    ''' <param name="Count">Count of copied files</param>
    ''' <param name="Total">Total of files in folder</param>
    ''' <param name="Handler">Handler to notify current operation result</param>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Private Sub CopyTo(ByVal aDirectoryInfo As DirectoryInfo, ByVal SourceDirectory As DirectoryInfo, ByVal DestinationDirectory As DirectoryInfo, ByRef Count As Int32, ByVal Total As Int32, ByVal Handler As DirectoryCopyToDelegate)
        'Create the destination directory
        DestinationDirectory.Create()


        'Copy all directories in the source directory by recursively calls this function

        For Each aSubDir As DirectoryInfo In SourceDirectory.GetDirectories

            'Recursively copy
            CopyTo(aDirectoryInfo, aSubDir, New DirectoryInfo(Path.Combine(DestinationDirectory.FullName, aSubDir.Name)), Count, Total, Handler)
        Next

        'Copy all files in the source directory

        For Each aFileInfo As FileInfo In SourceDirectory.GetFiles
            'Override the file in the destination directory if it is exist.
            aFileInfo.CopyTo(Path.Combine(DestinationDirectory.FullName, aFileInfo.Name), True)
            ' Count is ByRef, so increments made inside nested calls carry back up and the number
            ' keeps rising across the whole tree.
            Count += 1
            ' Subfolders are copied before this folder's own files, so the deepest files are
            ' reported first; if a file copy throws, no notification is sent for it and the copy
            ' stops there.
            If Handler IsNot Nothing Then
                Dim DirEvArgs As New DirectoryCopyToEventArgs
                With DirEvArgs
                    ' For example, the third file copied out of ten gives Count 3 and Total 10.
                    .Count = Count
                    .Total = Total
                    .CurrentFile = aFileInfo
                End With
                ' The sender is always the root folder, not the subfolder that holds the current
                ' file.
                Handler.Invoke(aDirectoryInfo, DirEvArgs)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Count available files in the source directory
    ''' </summary>
    ''' <param name="SourceDirectory"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CountFiles(ByVal SourceDirectory As DirectoryInfo) As Int32

        For Each aSubDir As DirectoryInfo In SourceDirectory.GetDirectories
            ' CountFiles is the implicit return value; it starts at 0 and adds each subfolder's
            ' total.
            CountFiles += CountFiles(aSubDir)
        Next

        ' An empty folder adds 0; files created after counting are not part of Total.
        CountFiles += SourceDirectory.GetFiles.Count
    End Function

    Public Delegate Sub DirectoryCopyToDelegate(ByVal sender As Object, ByVal e As DirectoryCopyToEventArgs)
    Public Class DirectoryCopyToEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' Current file processed
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property CurrentFile As FileInfo
        ''' <summary>
        ''' Indication for already copied files
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Count As Int32
        ''' <summary>
        ''' Indication for total files that will be copied to destination directory
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property Total As Int32

        Public ReadOnly Property ProgCurrentFile() As String
            Get
                ' File name only, without its folder path.
                Return _CurrentFile.Name
            End Get
        End Property

        ''' <summary>
        ''' Progress of copying
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property Progress As Double
            Get
                Return Count / Total
            End Get
        End Property

        Public ReadOnly Property Progressed As String
            Get
                Return String.Format("{0}", Count)
            End Get
        End Property

        Public ReadOnly Property ProgressTotal() As String
            Get
                Return String.Format("{0}", Total)
            End Get
        End Property

        Public ReadOnly Property Description As String
            Get
                ' For example, "3 of 10 files copied."
                Return String.Format("{0} of {1} files copied.", Count, Total)
            End Get
        End Property

    End Class

End Module
