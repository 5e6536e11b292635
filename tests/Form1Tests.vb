' Drives the real Form1, made as the program makes it, on the display; answers its modal dialogs from a timer.
Public Class Form1Tests

    ' Opens Form1 through the application's own OnCreateMainForm.
    Private Class StartProbe
        Inherits WIV.My.MyApplication

        Function OpenMainForm() As WIV.Form1
            ' OnCreateMainForm is the same hook the application uses at startup, so MainForm is
            ' built exactly as in a real run.
            OnCreateMainForm()
            MainForm.Show()
            ' Pumping pending messages lets Load and any startup handlers run before the caller
            ' inspects the form.
            Application.DoEvents()
            Return MainForm
        End Function
    End Class

    ' Clicks while a timer answers each dialog with path (Cancel when empty) and closes each message box, whose texts it returns.
    Private Function Drive(click As Action, path As String) As List(Of String)
        Dim messages As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread, and the modal loop of a dialog opened by
        ' click keeps pumping messages, so ticks arrive every 100 ms while the dialog waits.
        Dim answerer As New Timer With {.Interval = 100}
        AddHandler answerer.Tick,
            Sub()
                ' The list is copied first because closing a form changes Application.OpenForms
                ' during the loop.
                For Each dialogForm As Form In Application.OpenForms.Cast(Of Form).ToList()
                    Select Case dialogForm.GetType().FullName
                        Case "System.Windows.Forms.CommonDialog+DialogForm"
                            ' The dialog object is read from a private field and used late-bound,
                            ' so folder dialogs get SelectedPath and file dialogs get FileName.
                            Dim dialog = PrivateField(dialogForm, "owner")
                            If TypeOf dialog Is FolderBrowserDialog Then dialog.SelectedPath = path Else dialog.FileName = path
                            ' Setting DialogResult on a modal form ends its loop; an empty path
                            ' gives Cancel.
                            dialogForm.DialogResult = If(path = "", DialogResult.Cancel, DialogResult.OK)
                        Case "System.Windows.Forms.MessageBox+MessageBoxForm"
                            messages.Add(PrivateField(dialogForm, "msgbox_text"))
                            dialogForm.Close()
                    End Select
                Next
            End Sub
        answerer.Start()
        Try
            click()
        Finally
            ' Stopping in Finally keeps the timer from answering dialogs after click returns or
            ' throws.
            answerer.Stop()
        End Try
        Return messages
    End Function

    Private Function PrivateField(target As Object, name As String) As Object
        ' If the private field does not exist, GetField returns Nothing and GetValue throws.
        Return target.GetType().GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(target)
    End Function

    Private Function NewFolder() As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(path)
        Return path
    End Function

    Private Function Report(form As WIV.Form1) As List(Of String)
        ' CStr turns every item into text, including the Date item that ends a scan report.
        Return form.ListBox1.Items.Cast(Of Object).Select(Function(item) CStr(item)).ToList()
    End Function

    <Fact>
    Sub StartOpensForm1WithItsStatusStrip()
        ' OpenMainForm returns the form after Show and DoEvents, so the test sees it already
        ' loaded and visible; Using disposes it when the test ends.
        Using form = New StartProbe().OpenMainForm()
            Assert.True(form.Visible)
            Assert.StartsWith("WIV - DordaDex-Produkte", form.Text)
            ' Skip(1) passes over the strip's first item; the rest alternate caption and value.
            Assert.Equal({"Dateien:", "warte", "Ordner:", "warte", "Suche in Ordner:", "warte"},
                         form.StatusStrip1.Items.Cast(Of ToolStripItem).Skip(1).Select(Function(item) item.Text))
        End Using
    End Sub

    <Fact>
    Sub ScanListsEveryFolderAndFileWithTheirCounts()
        Dim root = NewFolder()
        ' The tree holds four folders counting the root (root, a, b, a/c) and two files with one
        ' name at different depths.
        IO.Directory.CreateDirectory(IO.Path.Combine(root, "a", "c"))
        IO.Directory.CreateDirectory(IO.Path.Combine(root, "b"))
        IO.File.WriteAllText(IO.Path.Combine(root, "same.txt"), "1")
        IO.File.WriteAllText(IO.Path.Combine(root, "a", "c", "same.txt"), "2")
        ' The report shows the chosen folder with a trailing backslash and appends children with
        ' "/".
        Dim chosen = root & "\"
        Using form = New StartProbe().OpenMainForm()
            Drive(AddressOf form.ToolStripSplitButton1.PerformButtonClick, root)
            Dim items = Report(form)
            Assert.Equal({"WIV von DordaDex-Produkte", "downloads.example", "---------------------", "---------------------",
                          "Ordner: 4", "Dateien: 2", "---------------------", "", "Ordner:", chosen}, items.Take(10))
            ' Breadth-first: both children of the chosen folder, in the file system's order, before the grandchild.
            Assert.Equal({chosen & "/a", chosen & "/b"}, items.Skip(10).Take(2).OrderBy(Function(item) item))
            Assert.Equal({chosen & "/a/c", "", "---------------------", "", "Dateien:",
                          "same.txt", "same.txt", "", "---------------------"}, items.Skip(12).Take(9))
            ' Item 21 is stored as a Date object, not a string.
            Assert.IsType(Of Date)(form.ListBox1.Items(21))
            Assert.Equal(22, items.Count)
            ' Labels 2, 4 and 6 hold the file count, folder count and chosen folder.
            Assert.Equal({"2", "4", chosen}, {form.ToolStripStatusLabel2.Text, form.ToolStripStatusLabel4.Text, form.ToolStripStatusLabel6.Text})

            form.ListBox1.Items.Clear()
            Drive(AddressOf form.DurchführenToolStripMenuItem.PerformClick, root)
            ' Only the first 21 items are compared because the final Date differs between runs.
            Assert.Equal(items.Take(21), Report(form).Take(21))

            ' Cancelled: no folder is walked and the list stays as it was.
            Drive(AddressOf form.ToolStripSplitButton1.PerformButtonClick, "")
            Assert.Equal(items.Take(21), Report(form).Take(21))
        End Using
    End Sub

    <Fact>
    Sub SaveWritesTheReportWithEveryCharacterCodeRaisedByEight()
        Dim folder = NewFolder()
        Dim file = IO.Path.Combine(folder, "liste.wiv")
        ' The folder name has a non-ASCII character so the shifted encoding is checked beyond
        ' ASCII.
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "Kosten €"))
        Using form = New StartProbe().OpenMainForm()
            Drive(AddressOf form.DurchführenToolStripMenuItem.PerformClick, folder)
            Dim messages = Drive(AddressOf form.SpeichernToolStripMenuItem.PerformClick, file)
            Assert.StartsWith("Gespeichert!", Assert.Single(messages))
            ' Each item is preceded by a newline; raising every code by 8 turns "A" (65) into "I"
            ' (73).
            Dim text = String.Concat(Report(form).Select(Function(item) vbNewLine & item))
            Assert.Equal(String.Concat(text.Select(Function(c) ChrW(AscW(c) + 8))), IO.File.ReadAllText(file))

            ' Cancelled without a file name: nothing is written and no message shows.
            Assert.Empty(Drive(AddressOf form.SpeichernToolStripMenuItem.PerformClick, ""))
            ' GetFiles lists files only, so the subfolder is ignored and the cancelled save must
            ' not add a second file.
            Assert.Equal({file}, IO.Directory.GetFiles(folder))
        End Using
    End Sub

    <Fact>
    Sub DonateShowsTheDonationAddress()
        Using form = New StartProbe().OpenMainForm()
            Assert.Contains("spenden@mail.example", Assert.Single(Drive(AddressOf form.SpendenToolStripMenuItem.PerformClick, "")))
        End Using
    End Sub

    <Fact>
    Sub TimerWritesItsTextToTheClipboard()
        ' A known value is set first so the assertion proves the form replaced it.
        Clipboard.SetText("leer")
        Using form = New StartProbe().OpenMainForm()
            Dim waited = Stopwatch.StartNew()
            ' Messages are pumped for 1.5 s so the form's timer can tick; the short sleep avoids a
            ' busy loop.
            While waited.ElapsedMilliseconds < 1500
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.StartsWith("WIV läuft!", Clipboard.GetText())
        End Using
    End Sub

End Class
