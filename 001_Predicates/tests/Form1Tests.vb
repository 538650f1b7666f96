''' <summary>
''' Tests that drive Form1 by clicking its buttons and reading back its list boxes and labels.
''' Before each test, a fresh temporary folder gets three files of 10, 500 and 1,024,001 bytes under
''' C:/Windows and becomes the current directory, and then a new form is built and shown. After each
''' test, the form is closed, the current directory moves back to the temp path and the folder is
''' deleted. The array tests take their expected indexes and paths from the order GetFiles returns
''' rather than assuming one.
''' </summary>
<TestClass()>
Public Class Form1Tests
    Private folder As String
    Private form As Predicates.Form1

    ' Form1 reads C:\Windows; under MONO_IOMAP=all that is the folder C:/Windows below the current one.
    <TestInitialize()>
    Public Sub MakeFilesAndShowForm()
        folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim windows As String = Path.Combine(folder, "C:", "Windows")
        Directory.CreateDirectory(windows)
        File.WriteAllBytes(Path.Combine(windows, "small.txt"), New Byte(9) {})
        File.WriteAllBytes(Path.Combine(windows, "middle.txt"), New Byte(499) {})
        ' A VB array bound is its last index, so Byte(1024000) writes 1,024,001 bytes, as Byte(9)
        ' writes 10 and Byte(499) writes 500.
        File.WriteAllBytes(Path.Combine(windows, "large.bin"), New Byte(1024000) {})
        ' This must run before the form is built and shown, because the label check right after
        ' load expects these three files.
        Environment.CurrentDirectory = folder
        form = New Predicates.Form1()
        form.Show()
    End Sub

    <TestCleanup()>
    Public Sub CloseForm()
        form.Close()
        ' The current directory leaves the folder before the recursive delete removes the folder
        ' and its files.
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(folder, True)
    End Sub

    Private Function Results() As String()
        ' Returns the items in display order, so CollectionAssert.AreEqual also checks their
        ' order.
        Return form.resultsListBox.Items.Cast(Of Object)().Select(Function(o) o.ToString()).ToArray()
    End Function

    Private Function Names() As String()
        ' The file names come in whatever order GetFiles gives, and the array tests use this order
        ' as the expected index order.
        Return New DirectoryInfo("C:\Windows").GetFiles("*.*").Select(Function(f) f.Name).ToArray()
    End Function

    <TestMethod()>
    Public Sub LoadAndRefillListTheFolder()
        Assert.AreEqual("3 files found", form.fullFileCountLabel.Text)
        ' The file is added after load, so only Button1's refill can raise the count to 4. The
        ' single character "x" makes the 1-byte entry.
        File.WriteAllText(Path.Combine("C:", "Windows", "added.txt"), "x")
        form.Button1.PerformClick()
        Assert.AreEqual("4 files found", form.fullFileCountLabel.Text)
        CollectionAssert.AreEquivalent({"small.txt (10 bytes)", "middle.txt (500 bytes)", "large.bin (1024001 bytes)", "added.txt (1 bytes)"},
            form.completeListBox.Items.Cast(Of Object)().Select(Function(o) o.ToString()).ToArray())
    End Sub

    <TestMethod()>
    Public Sub ListButtonsApplyTheChosenPredicate()
        ' With the default choice, only small.txt matches. TrueForAll is therefore False and
        ' Exists is True across the three files.
        form.trueForAllListButton.PerformClick()
        CollectionAssert.AreEqual({"TrueForAll: False"}, Results())
        form.existsListButton.PerformClick()
        CollectionAssert.AreEqual({"Exists: True"}, Results())
        form.findListButton.PerformClick()
        CollectionAssert.AreEqual({"small.txt (10 bytes)"}, Results())
        form.findLastListButton.PerformClick()
        CollectionAssert.AreEqual({"small.txt (10 bytes)"}, Results())
        form.findAllListButton.PerformClick()
        CollectionAssert.AreEqual({"small.txt (10 bytes)"}, Results())
        Assert.AreEqual("1 files found", form.filteredFileCountLabel.Text)
        form.forEachListButton.PerformClick()
        ' ForEach lists every file, not just the matching one.
        Assert.AreEqual(3, Results().Length)
        form.convertAllListButton.PerformClick()
        CollectionAssert.AreEquivalent(New DirectoryInfo("C:\Windows").GetFiles("*.*").Select(Function(f) f.FullName).ToArray(), Results())

        form.largeFilesRadioButton.PerformClick()
        form.findListButton.PerformClick()
        CollectionAssert.AreEqual({"large.bin (1024001 bytes)"}, Results())
        ' RemoveAll leaves the two smaller files. The later Exists: False and the empty FindLast
        ' show that it changed the list that those buttons search.
        form.removeAllListButton.PerformClick()
        CollectionAssert.AreEquivalent({"small.txt (10 bytes)", "middle.txt (500 bytes)"}, Results())
        form.existsListButton.PerformClick()
        CollectionAssert.AreEqual({"Exists: False"}, Results())
        form.findLastListButton.PerformClick()
        Assert.AreEqual(0, Results().Length)
    End Sub

    <TestMethod()>
    Public Sub ArrayButtonsApplyTheChosenPredicate()
        Dim order As String() = Names()
        form.largeFilesRadioButton.PerformClick()
        form.trueForAllArrayButton.PerformClick()
        CollectionAssert.AreEqual({"TrueForAll: False"}, Results())
        form.existsArrayButton.PerformClick()
        CollectionAssert.AreEqual({"Exists: True"}, Results())
        form.findArrayButton.PerformClick()
        CollectionAssert.AreEqual({"large.bin (1024001 bytes)"}, Results())
        form.findLastArrayButton.PerformClick()
        CollectionAssert.AreEqual({"large.bin (1024001 bytes)"}, Results())
        form.findAllArrayButton.PerformClick()
        CollectionAssert.AreEqual({"large.bin (1024001 bytes)"}, Results())
        form.findIndexArrayButton.PerformClick()
        ' The expected index is the position of large.bin in the GetFiles order taken at the start
        ' of this test.
        CollectionAssert.AreEqual({"Index for first item = " & Array.IndexOf(order, "large.bin")}, Results())

        form.smallFilesRadioButton.PerformClick()
        form.findLastIndexArrayButton.PerformClick()
        CollectionAssert.AreEqual({"Index for last item = " & Array.IndexOf(order, "small.txt")}, Results())
        form.forEachArrayButton.PerformClick()
        ' The label counts all three files even though small files are chosen.
        Assert.AreEqual("3 files found", form.filteredFileCountLabel.Text)
        form.convertAllArrayButton.PerformClick()
        CollectionAssert.AreEqual(order.Select(Function(n) Path.GetFullPath(Path.Combine("C:", "Windows", n))).ToArray(), Results())
    End Sub

    <TestMethod()>
    Public Sub OutputWindowDisplayWritesToTheDebugListeners()
        Dim output As New StringWriter()
        Dim listener As New TextWriterTraceListener(output)
        Trace.Listeners.Add(listener)
        ' The Trace listener added above receives the lines that this choice sends to the debug
        ' output, and the results list stays empty.
        form.outputWindowRadioButton.PerformClick()
        form.findAllArrayButton.PerformClick()
        ' Removing the listener keeps later tests from writing into this StringWriter.
        Trace.Listeners.Remove(listener)
        Assert.AreEqual(0, Results().Length)
        StringAssert.Contains(output.ToString(), "small.txt (10 bytes)")
    End Sub
End Class
