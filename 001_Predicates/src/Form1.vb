' Loads the top-level files of C:\Windows into both an array and a list, shows all of them in the
' complete list box, and then lets the buttons run the List(Of T) and Array predicate methods
' against them. Radio buttons store a size predicate in match and a display routine in action, and
' every button reads these two shared fields. Both fields start as Nothing, so a size and a
' display choice must be made before the buttons that use them are clicked. Each button first
' clears the results list box and then shows matching files, a Boolean, an index or full paths.
Option Explicit On
Option Strict On
Option Infer Off
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' The same list instance is cleared and refilled by RefillFileInformation, and RemoveAll
    ''' shrinks it, while fileArray keeps the full listing, so list and array buttons can see
    ''' different sets until the next refresh.
    ''' </summary>
    Private fileList As List(Of FileInfo) = New List(Of FileInfo)
    Private fileArray As FileInfo()
    ''' <summary>
    ''' Set only by the radio-button handlers, and never reset once chosen.
    ''' </summary>
    Private action As Action(Of FileInfo)
    Private match As Predicate(Of FileInfo)

    ''' <summary>
    ''' The Integer overload formats a count, and the String overload writes its text as given,
    ''' which AddStringToListBox uses to blank the label.
    ''' </summary>
    Private Sub SetFoundFileCountLabel(ByVal value As Integer)
        filteredFileCountLabel.Text = String.Format("{0} files found", value)
    End Sub

    Private Sub SetFoundFileCountLabel(ByVal value As String)
        filteredFileCountLabel.Text = value
    End Sub

    Private Sub smallFilesRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smallFilesRadioButton.CheckedChanged
        match = AddressOf IsSmall
    End Sub

    Private Sub largeFilesRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles largeFilesRadioButton.CheckedChanged
        match = AddressOf IsLarge
    End Sub

    ''' <summary>
    ''' Strictly under 500 bytes, so a file of exactly 500 bytes is not small.
    ''' </summary>
    Private Function IsSmall(ByVal file As FileInfo) As Boolean
        Return file.Length < 500
    End Function

    Private Function IsLarge(ByVal file As FileInfo) As Boolean
        ' Over 1,024,000 bytes: a 2,000,000-byte file matches, but one of exactly 1,024,000 does
        ' not, and files from 500 to 1,024,000 bytes match neither predicate.
        Return file.Length > 1024000
    End Function

    Private Sub listboxRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listboxRadioButton.CheckedChanged
        action = AddressOf DisplayInListBox
    End Sub

    ''' <summary>
    ''' Goes through the one-argument overload, so each file added also sets the label to the
    ''' running item count.
    ''' </summary>
    Private Sub DisplayInListBox(ByVal file As FileInfo)
        AddStringToListBox(String.Format("{0} ({1} bytes)", file.Name, file.Length))
    End Sub

    Private Sub DisplayInOutputWindow(ByVal file As FileInfo)
        Debug.WriteLine(String.Format("{0} ({1} bytes)", file.Name, file.Length))
    End Sub

    ''' <summary>
    ''' displayCount False blanks the label, for results that are a single summary line rather than
    ''' a list of files.
    ''' </summary>
    Private Sub AddStringToListBox(ByVal value As String, ByVal displayCount As Boolean)
        resultsListBox.Items.Add(value)

        If displayCount Then
            SetFoundFileCountLabel(resultsListBox.Items.Count)
        Else
            SetFoundFileCountLabel(String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Having exactly one String parameter lets this overload be bound to Action(Of String) in the
    ''' convert handlers.
    ''' </summary>
    Private Sub AddStringToListBox(ByVal value As String)
        AddStringToListBox(value, True)
    End Sub

    Private Sub outputWindowRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles outputWindowRadioButton.CheckedChanged
        action = AddressOf DisplayInOutputWindow
    End Sub

    Private Sub forEachListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles forEachListButton.Click
        ResetListBox()
        ' Shows every file in the list whatever match holds.
        fileList.ForEach(action)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefillFileInformation()
    End Sub

    Private Sub findAllListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findAllListButton.Click
        ResetListBox()
        ' FindAll builds a new list and leaves fileList unchanged.
        Dim items As List(Of FileInfo) = fileList.FindAll(match)
        items.ForEach(action)
    End Sub

    Private Sub ResetListBox()
        resultsListBox.Items.Clear()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        RefillFileInformation()
    End Sub

    Private Sub DisplayFullList(ByVal file As FileInfo)
        completeListBox.Items.Add(String.Format("{0} ({1} bytes)", file.Name, file.Length))
    End Sub

    ''' <summary>
    ''' Replacing both collections undoes any earlier RemoveAll, and the count label reads the
    ''' complete list box, which holds one entry per file.
    ''' </summary>
    Private Sub RefillFileInformation()
        Dim directory As DirectoryInfo = New DirectoryInfo("C:\Windows")
        fileArray = directory.GetFiles("*.*")

        fileList.Clear()
        fileList.AddRange(fileArray)

        completeListBox.Items.Clear()
        fileList.ForEach(AddressOf DisplayFullList)

        fullFileCountLabel.Text = String.Format("{0} files found", completeListBox.Items.Count)
    End Sub

    Private Sub trueForAllListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trueForAllListButton.Click
        ResetListBox()
        ' TrueForAll returns True for an empty list, even though no file was tested.
        Dim result As Boolean = fileList.TrueForAll(match)
        AddStringToListBox(String.Format("TrueForAll: {0}", result), False)
    End Sub

    Private Sub existsListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles existsListButton.Click
        ResetListBox()
        Dim result As Boolean = fileList.Exists(match)
        AddStringToListBox(String.Format("Exists: {0}", result), False)
    End Sub

    Private Sub findListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findListButton.Click
        ResetListBox()
        ' Find returns Nothing when no file matches, leaving the box empty and the label showing
        ' whatever text it had before.
        Dim item As FileInfo = fileList.Find(match)
        If item IsNot Nothing Then
            DisplayInListBox(item)
        End If
    End Sub

    Private Sub findLastListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findLastListButton.Click
        ResetListBox()
        Dim item As FileInfo = fileList.FindLast(match)
        If item IsNot Nothing Then
            DisplayInListBox(item)
        End If
    End Sub

    Private Sub removeAllListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeAllListButton.Click
        ResetListBox()
        ' The removal lasts until a refresh: with Small chosen, later list buttons no longer see
        ' files under 500 bytes, and only the remaining files are shown through action.
        fileList.RemoveAll(match)
        fileList.ForEach(action)
    End Sub

    Private Function FileInfoToString(ByVal file As FileInfo) As String
        Return file.FullName
    End Function

    Private Sub convertAllListButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles convertAllListButton.Click
        ResetListBox()
        Dim converter As Converter(Of FileInfo, String) = AddressOf FileInfoToString
        ' Maps each FileInfo to its FullName in the same order as fileList.
        Dim results As List(Of String) = fileList.ConvertAll(Of String)(converter)
        Dim displayAction As Action(Of String) = AddressOf AddStringToListBox
        results.ForEach(displayAction)
    End Sub

    Private Sub trueForAllArrayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trueForAllArrayButton.Click
        ResetListBox()
        ' The array buttons read fileArray, which RemoveAll never changes, so they still see every
        ' file from the last refresh.
        Dim result As Boolean = Array.TrueForAll(fileArray, match)
        AddStringToListBox(String.Format("TrueForAll: {0}", result), False)
    End Sub

    Private Sub existsArrayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles existsArrayButton.Click
        ResetListBox()
        Dim result As Boolean = Array.Exists(fileArray, match)
        AddStringToListBox(String.Format("Exists: {0}", result), False)
    End Sub

    Private Sub findArrayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findArrayButton.Click
        ResetListBox()
        Dim item As FileInfo = Array.Find(fileArray, match)
        If item IsNot Nothing Then
            DisplayInListBox(item)
        End If
    End Sub

    Private Sub findLastArrayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findLastArrayButton.Click
        ResetListBox()
        Dim item As FileInfo = Array.FindLast(fileArray, match)
        If item IsNot Nothing Then
            DisplayInListBox(item)
        End If
    End Sub

    Private Sub findAllArrayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findAllArrayButton.Click
        ResetListBox()
        Dim results As FileInfo() = Array.FindAll(fileArray, match)
        Array.ForEach(results, action)
    End Sub

    Private Sub forEachArrayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles forEachArrayButton.Click
        ResetListBox()
        Array.ForEach(fileArray, action)
    End Sub

    Private Sub findIndexArrayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findIndexArrayButton.Click
        ResetListBox()
        ' FindIndex gives the zero-based position in fileArray of the first match, or -1 when
        ' nothing matches.
        Dim value As Integer = Array.FindIndex(fileArray, match)
        AddStringToListBox(String.Format("Index for first item = {0}", value), False)
    End Sub

    Private Sub findLastIndexArrayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findLastIndexArrayButton.Click
        ResetListBox()
        ' Also -1 when nothing matches; when only one file matches, this and the first index are
        ' the same number.
        Dim value As Integer = Array.FindLastIndex(fileArray, match)
        AddStringToListBox(String.Format("Index for last item = {0}", value), False)
    End Sub

    Private Sub convertAllArrayButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles convertAllArrayButton.Click
        ResetListBox()
        Dim converter As Converter(Of FileInfo, String) = AddressOf FileInfoToString
        Dim results As String() = Array.ConvertAll(fileArray, converter)
        Dim displayAction As Action(Of String) = AddressOf AddStringToListBox
        ' Each path goes through the one-argument overload, so the label ends at the number of
        ' files in fileArray.
        Array.ForEach(results, displayAction)
    End Sub
End Class
