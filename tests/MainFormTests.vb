''' <summary>
''' Opens MainForm as the program does, on a parent folder made for each test, so the folder dialog never shows.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    Private ReadOnly parent As String = IO.Path.Combine(IO.Path.GetTempPath(), "FolderFinderTests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly form As Global.FolderFinder.MainForm

    Public Sub New()
        For Each name As String In {"alpha", "alpine", "beta"}
            IO.Directory.CreateDirectory(IO.Path.Combine(parent, name))
        Next
        Global.FolderFinder.My.Settings.BasePath = parent
        form = New Global.FolderFinder.MainForm()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' The Exists check is needed because SearchAfterTheParentFolderIsGoneKeepsTheList already
        ' deletes the folder, and the form is disposed before the folder is removed.
        If IO.Directory.Exists(parent) Then IO.Directory.Delete(parent, True)
    End Sub

    ' The listed folder names, sorted; on Linux the list shows full paths, on Windows the names.
    Private Function Listed() As String()
        ' GetFileName reduces an item such as "<parent>/alpha" to "alpha", and sorting makes the
        ' checks independent of list order.
        Return form.lvFolders.Items.Cast(Of ListViewItem)().Select(Function(item) IO.Path.GetFileName(item.Text)).OrderBy(Function(name) name).ToArray()
    End Function

    <Fact>
    Public Sub StartWithSavedFolderShowsItInTheTitleWithFocusInFindBox()
        Assert.Equal("Folder Finder - " & parent, form.Text)
        Assert.Same(form.txtSearch, form.ActiveControl)
    End Sub

    <Fact>
    Public Sub ListsEachSubfolderOnceWithTheFolderIcon()
        Assert.Equal({"alpha", "alpine", "beta"}, Listed())
        ' All folders share a single image, so every item uses index 0.
        Assert.Equal(1, form.lvFolders.SmallImageList.Images.Count)
        Assert.All(form.lvFolders.Items.Cast(Of ListViewItem)(), Sub(item) Assert.Equal(0, item.ImageIndex))
    End Sub

    <Fact>
    Public Sub TypingFiltersByAnyPartOfTheNameAndSpacesListAll()
        ' "lp" occurs inside "alpha" and "alpine" but not "beta".
        form.txtSearch.Text = "lp"
        Assert.Equal({"alpha", "alpine"}, Listed())
        ' Text made only of spaces counts as no filter.
        form.txtSearch.Text = "   "
        Assert.Equal({"alpha", "alpine", "beta"}, Listed())
        ' No folder name contains "lp/x", so the list empties.
        form.txtSearch.Text = "lp/x"
        Assert.Empty(Listed())
    End Sub

    <Fact>
    Public Sub EnterWithAnEmptyListOpensNothing()
        form.txtSearch.Text = "zzz"
        ' OnKeyPress is protected on Control, so reflection raises the Enter key press
        ' (ControlChars.Cr) directly on the search box.
        Dim onKeyPress As Reflection.MethodInfo = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        onKeyPress.Invoke(form.txtSearch, {New KeyPressEventArgs(ControlChars.Cr)})
        Assert.Empty(Listed())
        Assert.Equal("zzz", form.txtSearch.Text)
        Assert.True(form.Visible)
    End Sub

    <Fact>
    Public Sub SearchAfterTheParentFolderIsGoneKeepsTheList()
        ' Typing after the folder is deleted must leave the three names listed at startup.
        IO.Directory.Delete(parent, True)
        form.txtSearch.Text = "lp"
        Assert.Equal({"alpha", "alpine", "beta"}, Listed())
    End Sub

End Class
