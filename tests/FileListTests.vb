''' <summary>
''' Checks the folder tree, the file list, the filter, column sorting and drag-and-drop in Form1.
''' Every test starts with "Start!" for the licence dialog. ShowFolder reaches a folder by expanding
''' the tree from "/.", so each level is read through ExpTree's lazy expansion.
''' </summary>
Public Class FileListTests
    <Fact>
    Public Sub ExpandingAFolderShowsItsSubfolderAndAClickListsItsFiles()
        Ui.Run(Sub()
                   ' A subfolder, so that its parent's expansion has to read it from disk.
                   Dim myDir As String = Path.Combine(Ui.NewFolder(), "Unterordner")
                   Directory.CreateDirectory(myDir)
                   File.WriteAllText(Path.Combine(myDir, "a.txt"), "12345")
                   Dim myForm As Form1 = Ui.StartForm1("Start!")
                   Ui.ShowFolder(myForm, myDir)
                   ' The status bar shows the tree's FullPath, such as "/./tmp/…/Unterordner";
                   ' GetFullPath reduces that to "/tmp/…/Unterordner".
                   Assert.Equal(myDir, Path.GetFullPath(myForm.ToolStripStatusLabel1.Text))
                   Dim myLV As ListViewItem = myForm.ListView1.Items.Cast(Of ListViewItem).Single()
                   ' The sub-items are the name, the size in bytes ("12345" is 5 bytes) and the
                   ' date as dd.MM.yyyy, which are the formats SortBySize and SortByDate parse.
                   Assert.Equal({"a.txt", "5", Date.Today.ToString("dd.MM.yyyy")}, myLV.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
               End Sub)
    End Sub

    <Fact>
    Public Sub EncryptedFilterListsOnlyEf1FilesAndAllListsAllAgain()
        Ui.Run(Sub()
                   Dim myDir As String = Ui.NewFolder()
                   ' b.EF1 is expected to stay out of the filtered list, so the filter's extension
                   ' match is case-sensitive.
                   For Each myName As String In {"a.txt", "a.txt.ef1", "b.EF1"}
                       File.WriteAllText(Path.Combine(myDir, myName), "x")
                   Next
                   Dim myForm As Form1 = Ui.StartForm1("Start!")
                   Ui.ShowFolder(myForm, myDir)
                   myForm.Button1.PerformClick()
                   Assert.Equal({"a.txt.ef1"}, Ui.ListedNames(myForm))
                   myForm.ButtonFilterOff.PerformClick()
                   Assert.Equal(3, myForm.ListView1.Items.Count)
                   ' Turning the filter off hides its own button again.
                   Assert.False(myForm.ButtonFilterOff.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ColumnClicksSortBySizeAndDateAndTheNextClickTurnsTheOrder()
        Ui.Run(Sub()
                   Dim myDir As String = Ui.NewFolder()
                   ' name, size, date: sizes 9 and 10 sort wrongly as text. Mono reports the last
                   ' write time as the creation time.
                   For Each myFile In {Tuple.Create("a", 10, #3/1/2021#), Tuple.Create("b", 9, #1/2/2022#), Tuple.Create("c", 100, #12/1/2020#)}
                       Dim myPath As String = Path.Combine(myDir, myFile.Item1)
                       File.WriteAllText(myPath, New String("x"c, myFile.Item2))
                       ' VB date literals are month/day, so #3/1/2021# is 1 March 2021.
                       File.SetCreationTime(myPath, myFile.Item3)
                       File.SetLastWriteTime(myPath, myFile.Item3)
                   Next
                   Dim myForm As Form1 = Ui.StartForm1("Start!")
                   Ui.ShowFolder(myForm, myDir)
                   ' Sizes a=10, b=9, c=100: the first size click lists c a b (100, 10, 9), and
                   ' the next turns it round. As text, "9" would sort after "100". Dates b 2022, a
                   ' 2021, c 2020 give b a c first and then c a b; as dd.MM.yyyy text they would
                   ' sort a c b instead.
                   For Each myClick In {Tuple.Create(1, "c a b"), Tuple.Create(1, "b a c"), Tuple.Create(2, "b a c"), Tuple.Create(2, "c a b")}
                       Ui.Raise(myForm.ListView1, "OnColumnClick", New ColumnClickEventArgs(myClick.Item1))
                       Assert.Equal(myClick.Item2, String.Join(" ", Ui.ListedNames(myForm)))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub DroppedFilesAreListedWithTheirFolderInTheStatusBar()
        Ui.Run(Sub()
                   Dim myDir As String = Ui.NewFolder()
                   Dim myFiles() As String = {Path.Combine(myDir, "a.txt"), Path.Combine(myDir, "b.txt")}
                   For Each myFile As String In myFiles
                       File.WriteAllText(myFile, "x")
                   Next
                   Dim myForm As Form1 = Ui.StartForm1("Start!")
                   Dim myFolder As String = Path.Combine(myDir, "Ordner")
                   Directory.CreateDirectory(myFolder)
                   ' The drop holds a folder as well as two files; only the files are expected in
                   ' the list.
                   Dim myData As New DataObject(DataFormats.FileDrop, {myFolder}.Concat(myFiles).ToArray())
                   ' DragEnter comes before DragDrop, as in a real drop.
                   Ui.Raise(myForm.ListView1, "OnDragEnter", New DragEventArgs(myData, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None))
                   Ui.Raise(myForm.ListView1, "OnDragDrop", New DragEventArgs(myData, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                   Assert.Equal({"a.txt", "b.txt"}, Ui.ListedNames(myForm))
                   Assert.Equal(myDir, myForm.ToolStripStatusLabel1.Text)
               End Sub)
    End Sub
End Class
