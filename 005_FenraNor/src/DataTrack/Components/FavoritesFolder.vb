' Keeps a tree of favorites folders in memory, where each node holds its child folders, its
' favorite entries and FolderPath, the list of folder names from the top of the tree down to
' itself. CreateNew, Rename, Move and Delete edit the tree through the ParentFolder back-link.
' After a name or position changes, xMove walks the subtree depth first to rebuild each
' descendant's FolderPath and parent link. Move calls xContains first so that a folder cannot be
' placed inside its own subtree. A folder made with the empty constructor has no name, an empty
' FolderPath and no parent, which is how a root looks.
Imports System.Xml.Serialization

Namespace DataTrack.Components
    <Serializable()> _
    Public Class FavoritesFolder
        Public FolderName As String
        Public Folders As New ArrayList
        Public Favorites As New ArrayList
        ''' <summary>
        ''' Ends with this folder's own name for folders made by CreateNew or placed by Move or
        ''' xMove. Rename overwrites the last element, so it must not be empty when Rename runs.
        ''' </summary>
        Public FolderPath As New ArrayList
        ''' <summary>
        ''' Excluded from XML so the parent-child cycle is not serialized. Folders loaded by
        ''' XmlSerializer have Nothing here until Move, CreateNew or xMove sets the link again.
        ''' </summary>
        <XmlIgnore()> _
        Public ParentFolder As FavoritesFolder

        Public Sub New()
            'Do Nothing
        End Sub

        Public Sub New(ByVal Name As String)
            FolderName = Name
        End Sub

        ''' <summary>
        ''' Copies Path item by item, so later changes to the caller's list do not reach this
        ''' folder. Name is not appended here, unlike in CreateNew.
        ''' </summary>
        Public Sub New(ByVal Name As String, ByVal Path As ArrayList)
            FolderName = Name

            For x As Integer = 0 To Path.Count - 1
                FolderPath.Add(Path.Item(x))
            Next
        End Sub

        ''' <summary>
        ''' Needs a parent, because siblings are found only through ParentFolder. If another sibling
        ''' already has Name, an error box is shown and nothing changes. Renaming to the current
        ''' name passes, since the folder itself is skipped. Example: a folder with path {"A"} and a
        ''' child "C" renamed to "B" gets {"B"}, and xMove rebuilds the child to {"B","C"}.
        ''' </summary>
        Public Overloads Sub Rename(ByVal Name As String)
            For x As Integer = 0 To ParentFolder.Folders.Count - 1
                Dim TheFolder As FavoritesFolder = ParentFolder.Folders.Item(x)

                If TheFolder.FolderName = Name And TheFolder IsNot Me Then
                    MessageBox.Show("A file with the name you specified already exists", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If
            Next

            FolderName = Name

            FolderPath.Item(FolderPath.Count - 1) = Name

            If Not Me.Folders Is Nothing Then
                xMove(Me, Me.Folders)
            End If
        End Sub

        ''' <summary>
        ''' Returns False without changing anything when the destination is this folder or lies
        ''' below it, or already holds a folder of the same name. Moving into the current parent
        ''' also returns False, because this folder's own name is found there. No message is shown
        ''' in either case, unlike Rename.
        ''' </summary>
        Public Overloads Function Move(ByVal DestinationFolder As FavoritesFolder) As Boolean
            If xContains(Me, DestinationFolder) Then
                Return False
            End If

            For x As Integer = 0 To DestinationFolder.Folders.Count - 1
                If CType(DestinationFolder.Folders.Item(x), FavoritesFolder).FolderName = Me.FolderName Then
                    Return False
                End If
            Next

            ' The folder is detached before its path is rebuilt. It is added to the destination
            ' only after its whole subtree carries the new paths.
            Me.ParentFolder.Folders.Remove(Me)

            FolderPath.Clear()

            ' The new path is the destination's path plus this folder's own name. Moving "C" into
            ' a folder whose path is {"B"} gives {"B","C"}.
            For x As Integer = 0 To DestinationFolder.FolderPath.Count - 1
                FolderPath.Add(DestinationFolder.FolderPath.Item(x))
            Next

            FolderPath.Add(FolderName)
            ParentFolder = DestinationFolder

            If Not Me.Folders Is Nothing Then
                xMove(Me, Me.Folders)
            End If

            DestinationFolder.Folders.Add(Me)

            Return True
        End Function

        ''' <summary>
        ''' Adds a child whose path is this folder's path plus Name. No check is made for an
        ''' existing child of the same name. Any exception makes the function return Nothing.
        ''' </summary>
        Public Function CreateNew(ByVal Name As String) As FavoritesFolder
            Try
                Dim NewFolder As New FavoritesFolder(Name)

                For x As Integer = 0 To Me.FolderPath.Count - 1
                    NewFolder.FolderPath.Add(Me.FolderPath.Item(x))
                Next

                NewFolder.FolderPath.Add(Name)
                NewFolder.ParentFolder = Me

                Me.Folders.Add(NewFolder)

                Return NewFolder
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Only a Yes answer removes the folder, and its whole subtree goes with it. A No answer
        ''' ends the Select without a Return, so the Boolean default False comes back. A failed
        ''' removal, such as with no parent, also returns False.
        ''' </summary>
        Public Function Delete() As Boolean
            Select Case MessageBox.Show("Are you sure you'd like to delete the selected folder and all of its subfolders and work orders?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    Try
                        ParentFolder.Folders.Remove(Me)
                        Return True
                    Catch ex As Exception
                        Return False
                    End Try
            End Select
        End Function

        ''' <summary>
        ''' Recursive. Each child gets Folder's path plus its own name, and its parent link is set
        ''' to Folder. Then its own children are handled the same way, so one rename or move updates
        ''' the whole subtree.
        ''' </summary>
        Private Sub xMove(ByVal Folder As FavoritesFolder, ByVal Collection As ArrayList)
            If Not Collection Is Nothing Then
                For x As Integer = 0 To Collection.Count - 1
                    Dim SpecifiedFolder As FavoritesFolder = Collection.Item(x)

                    SpecifiedFolder.FolderPath.Clear()

                    For y As Integer = 0 To Folder.FolderPath.Count - 1
                        SpecifiedFolder.FolderPath.Add(Folder.FolderPath.Item(y))
                    Next

                    SpecifiedFolder.FolderPath.Add(SpecifiedFolder.FolderName)
                    SpecifiedFolder.ParentFolder = Folder
                    xMove(SpecifiedFolder, SpecifiedFolder.Folders)
                Next
            End If
        End Sub

        ''' <summary>
        ''' True when Target is Folder itself or any folder below it. Folders are compared by
        ''' reference, not by name.
        ''' </summary>
        Private Function xContains(ByVal Folder As FavoritesFolder, ByVal Target As FavoritesFolder) As Boolean
            If Folder Is Target Then
                Return True
            End If

            If Not Folder.Folders Is Nothing Then
                For x As Integer = 0 To Folder.Folders.Count - 1
                    If xContains(CType(Folder.Folders.Item(x), FavoritesFolder), Target) Then
                        Return True
                    End If
                Next
            End If

            Return False
        End Function
    End Class
End Namespace
