' Tests of the main window, driven through BM as the program joins it, against schemas
' written to a folder of their own.
<Timeout(30000)>
Public Class BMTests

    ''' <summary>
    ''' A fresh folder for each test under the temp path; its last segment also names the registry
    ''' subkey that the window stores option values under, which is read by the Add test and deleted
    ''' at tear-down, so tests share neither schemas nor saved values.
    ''' </summary>
    Private Dossier As String
    ''' <summary>
    ''' Stays Nothing in tests that fail before Montrer, which is why Fermer checks it before
    ''' disposing.
    ''' </summary>
    Private F As BM

    <SetUp> Public Sub Ouvrir()
        ' The "N" format writes the GUID as 32 hex digits without hyphens, so the name is a single
        ' path segment that is also usable as a registry subkey name.
        Dossier = Path.Combine(Path.GetTempPath(), "BMTests" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dossier)
    End Sub

    <TearDown> Public Sub Fermer()
        ' Disposing closes the window, so the next test starts with no open form for Repondre to
        ' pick up.
        If F IsNot Nothing Then F.Dispose()
        ' With False as the second argument, a test that never added a command, and so never wrote
        ' the subkey, raises no error here.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\CalteVia\BatchMaker\" & Path.GetFileName(Dossier), False)
        ' The recursive delete also removes the scripts, the fake cmd and vu.txt that some tests
        ' write into the folder.
        Directory.Delete(Dossier, True)
    End Sub

    Private Sub Schema(ByVal Nom As String, ByVal ParamArray Lignes() As String)
        ' Each line ends in CRLF, the last one included: Schema("a.bsch", "A", "Premier", "cmda")
        ' writes the three lines that the list shows as its three columns.
        File.WriteAllText(Path.Combine(Dossier, Nom), Join(Lignes, vbCrLf) & vbCrLf)
    End Sub

    ' Shows the window on the test folder.
    Private Sub Montrer()
        F = New BM
        ' This is set before Show because the list is filled from this folder when the window
        ' appears, with no further call.
        F.ConstLocSchemas = Dossier
        F.Show()
        ' This runs the pending messages, so the window is loaded and its list filled before the
        ' test inspects it.
        Application.DoEvents()
    End Sub

    ' Selects the schema of the given name, as a click in the list does.
    Private Sub Choisir(ByVal Nom As String)
        For Each I As ListViewItem In F.LVListe.Items
            ' Each item is set, not only the match, so choosing "E" after "D" also deselects "D"
            ' and the panel is rebuilt for "E" alone.
            I.Selected = (I.Text = Nom)
        Next
    End Sub

    ' Answers the next dialog that opens over the window from a timer, as a user would.
    Private Sub Repondre(ByVal Reponse As Action(Of Form))
        ' The timer is started before the click that opens a modal dialog, because that click does
        ' not return until the dialog closes; the dialog's own message loop runs the Tick.
        Dim T As New Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               ' The collection is copied first because the answer can close a
                               ' form and change OpenForms during the loop.
                               For Each D As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If D IsNot F AndAlso D.Visible Then
                                       ' The timer is stopped before answering, so a Tick that
                                       ' falls while the answer runs cannot answer a second time.
                                       T.Stop()
                                       Reponse(D)
                                       Exit For
                                   End If
                               Next
                           End Sub
        T.Start()
    End Sub

    ' The option control of the given name and rank, in panel order.
    Private Function Controle(ByVal Nom As String, Optional ByVal Rang As Integer = 0) As Control
        ' Rang counts matching controls in panel order: with SchemaDir, RecC 0 is /S, RecC 1 is
        ' /B, RecT 0 is Chemin and RecT 1 is /A:. ElementAt throws when the panel built fewer of
        ' them.
        Return F.POptions.Controls.Cast(Of Control).Where(Function(C) C.Name = Nom).ElementAt(Rang)
    End Function

    ' A schema with two check boxes (the second checked by default) and two text fields.
    Private Sub SchemaDir()
        ' Option lines are tab-separated: a type letter, the switch, the label and a last field.
        ' The Chemin field has an empty switch, so only its value goes into the command.
        Schema("d.bsch", "DIR", "Liste", "dir", "c" & vbTab & "/S" & vbTab & "Sous" & vbTab, "c" & vbTab & "/B" & vbTab & "Bref" & vbTab & "c",
               "t" & vbTab & vbTab & "Chemin" & vbTab, "t" & vbTab & "/A:" & vbTab & "Attributs" & vbTab)
    End Sub

    <Test> Public Sub ListsTheBschFilesOfItsFolder()
        Schema("a.bsch", "A", "Premier", "cmda")
        Schema("b.BSCH", "B", "Second", "cmdb")
        Schema("c.txt", "C", "Autre", "cmdc")
        ' A file of fewer than three lines is no schema, and the others are still listed.
        Schema("0.bsch", "Z", "Court")
        Montrer()
        ' Each item becomes "name|description|command" and the items are sorted, so the listing
        ' order does not matter; b.BSCH shows that the extension is matched without regard to
        ' case, and c.txt that other extensions are skipped.
        Dim Noms = F.LVListe.Items.Cast(Of ListViewItem).Select(Function(I) I.Text & "|" & I.SubItems(1).Text & "|" & I.SubItems(2).Text).OrderBy(Function(T) T).ToArray()
        Assert.AreEqual({"A|Premier|cmda", "B|Second|cmdb"}, Noms)
    End Sub

    <Test> Public Sub SelectingASchemaBuildsItsOptionsAndDescription()
        ' The leading "!" marks are what give the red label on Attributs and on Croix, and the
        ' yellow background on the free "Note" line asserted below.
        Schema("d.bsch", "D", "Avec", "dir", "!t" & vbTab & "/A:" & vbTab & "Attributs" & vbTab, "c" & vbTab & "/B" & vbTab & "Bref" & vbTab & "C", "!Note")
        File.WriteAllText(Path.Combine(Dossier, "d.rtf"), "{\rtf1\ansi Aide de D\par}")
        Schema("e.bsch", "E", "Sans", "echo", "!c" & vbTab & "/X" & vbTab & "Croix" & vbTab)
        Montrer()
        Choisir("D")
        Dim C = F.POptions.Controls
        ' A text option gives a label with " : " appended, then its box named RecT; the check
        ' box's last field "C" leaves it checked.
        Assert.AreEqual("Attributs : ", C(0).Text)
        Assert.AreEqual(Color.Red, C(0).ForeColor)
        Assert.AreEqual("RecT", C(1).Name)
        Assert.IsTrue(DirectCast(C(2), CheckBox).Checked)
        Assert.AreEqual("Note", C(3).Text)
        Assert.AreEqual(Color.Yellow, C(3).BackColor)
        ' The description comes from d.rtf, which shares the schema's base name; E has no such
        ' file and gets the placeholder text.
        StringAssert.Contains("Aide de D", F.RTBDesc.Text)
        Choisir("E")
        Assert.IsFalse(DirectCast(F.POptions.Controls(0), CheckBox).Checked)
        Assert.AreEqual(Color.Red, F.POptions.Controls(0).ForeColor)
        StringAssert.Contains("Aucune description", F.RTBDesc.Text)
        ' A schema gone since it was listed leaves the panel empty.
        File.Delete(Path.Combine(Dossier, "d.bsch"))
        Choisir("D")
        Assert.AreEqual(0, F.POptions.Controls.Count)
    End Sub

    <Test> Public Sub AddWritesTheCommandAndKeepsTheValuesForNextTime()
        SchemaDir()
        Schema("e.bsch", "E", "Autre", "echo")
        Montrer()
        Choisir("DIR")
        ' With CBMasque checked, the command is prefixed with "@", as the expected text shows.
        F.CBMasque.Checked = True
        DirectCast(Controle("RecC", 0), CheckBox).Checked = True
        DirectCast(Controle("RecC", 1), CheckBox).Checked = False
        Controle("RecT", 0).Text = "C:\My Files"
        F.BTNAjouter.PerformClick()
        ' /S is on and /B is off; the path gets quotes because it holds a space, and the empty /A:
        ' field adds nothing.
        Assert.AreEqual("@dir /S ""C:\My Files""", F.TBBatch.Text)
        Assert.AreEqual("""C:\My Files""", Controle("RecT", 0).Text)
        ' Check boxes are stored as 1 or 0 under their switch; text fields are stored under their
        ' switch plus their rank among the options (/S 0, /B 1, Chemin 2, /A: 3), giving "2" and
        ' "/A:3".
        Using Clef = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\CalteVia\BatchMaker\" & Path.GetFileName(Dossier) & "\d.bsch")
            Assert.AreEqual(1, Clef.GetValue("/S"))
            Assert.AreEqual(0, Clef.GetValue("/B"))
            Assert.AreEqual("""C:\My Files""", Clef.GetValue("2"))
            Assert.AreEqual("", Clef.GetValue("/A:3"))
        End Using
        Choisir("E")
        Choisir("DIR")
        ' Leaving DIR and choosing it again rebuilds the panel from the schema and then restores
        ' the saved values, which override the /B default.
        Assert.IsTrue(DirectCast(Controle("RecC", 0), CheckBox).Checked)
        Assert.IsFalse(DirectCast(Controle("RecC", 1), CheckBox).Checked)
        Assert.AreEqual("""C:\My Files""", Controle("RecT", 0).Text)
    End Sub

    <Test> Public Sub AddInsertsAtTheEndOfTheCaretLine()
        SchemaDir()
        Montrer()
        Choisir("DIR")
        DirectCast(Controle("RecC", 1), CheckBox).Checked = False
        F.TBBatch.Text = "a" & vbCrLf & "b" & vbCrLf
        F.TBBatch.SelectionStart = 0
        F.BTNAjouter.PerformClick()
        ' With the caret at 0, on line "a", the command goes after that line's end, followed by
        ' its own line break.
        Assert.AreEqual("a" & vbCrLf & "dir" & vbCrLf & "b" & vbCrLf, F.TBBatch.Text)
        ' Without Retour the command follows the text; a value of quotes only adds nothing.
        F.CBRetour.Checked = False
        F.TBBatch.Text = "x"
        Controle("RecT", 1).Text = """"""
        F.BTNAjouter.PerformClick()
        Assert.AreEqual("xdir", F.TBBatch.Text)
        ' With Retour, a script that ends with a line feed gets no new one.
        F.CBRetour.Checked = True
        F.TBBatch.Text = "x" & vbCrLf
        ' Position 3 is the end of "x" & vbCrLf, the start of the empty last line.
        F.TBBatch.SelectionStart = 3
        F.BTNAjouter.PerformClick()
        Assert.AreEqual("x" & vbCrLf & "dir", F.TBBatch.Text)
    End Sub

    <Test> Public Sub TheEditorTakesTypingDropsAndKeepsTheStatusBar()
        SchemaDir()
        Montrer()
        Choisir("DIR")
        F.TBBatch.Focus()
        ' A key typed in the editor reaches it as a character message.
        Dim Touche As Message = Message.Create(F.TBBatch.Handle, &H102, New IntPtr(AscW("a"c)), IntPtr.Zero)
        ' WndProc is protected, so reflection is used to hand it the message directly, with no
        ' real keyboard input.
        GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TBBatch, {Touche})
        Assert.AreEqual("a", F.TBBatch.Text)
        F.TBBatch.Text = "l1" & vbCrLf & "l2"
        ' Panel 0 shows the caret's line over the line count; panel 1 counts characters, 6 for
        ' "l1", CRLF and "l2".
        Assert.AreEqual("Ligne 1/2", F.StatBar.Panels(0).Text)
        Assert.AreEqual("6 octets", F.StatBar.Panels(1).Text)
        F.TBBatch.Select(F.TBBatch.Text.Length, 0)
        Dim Depot As New DataObject(DataFormats.FileDrop, New String() {"/a b", "/c"})
        ' Dropped files are copied, never moved: the source keeps them.
        Dim Entree As New DragEventArgs(Depot, 0, 0, 0, DragDropEffects.Copy Or DragDropEffects.Move, DragDropEffects.None)
        GetType(Control).GetMethod("OnDragEnter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TBBatch, {Entree})
        Assert.AreEqual(DragDropEffects.Copy, Entree.Effect)
        GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F.TBBatch, {New DragEventArgs(Depot, 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)})
        ' Dropped paths go in at the caret, joined by spaces and left unquoted even when they hold
        ' one; no space is put before the first.
        Assert.AreEqual("l1" & vbCrLf & "l2/a b /c", F.TBBatch.Text)
        ' Enter clicks Add outside the editor, and types a new line in it.
        Controle("RecT").Focus()
        ' The accept button follows the focus: set outside the editor, Nothing inside it.
        Assert.AreSame(F.BTNAjouter, F.AcceptButton)
        F.TBBatch.Focus()
        Assert.IsNull(F.AcceptButton)
    End Sub

    <Test> Public Sub FileSaveFallsBackToSaveAsAndOpenReadsTheFileBack()
        Dim Script As String = Path.Combine(Dossier, "s.cmd")
        Montrer()
        F.TBBatch.Text = "echo 1" & vbCrLf & "echo 2"
        ' SFD has no file name yet, so Save must open the dialog.
        F.SFD.InitialDirectory = Dossier
        Repondre(Sub(D)
                     D.ActiveControl.Text = Script
                     D.AcceptButton.PerformClick()
                 End Sub)
        F.MnuEnregistrer.PerformClick()
        Assert.AreEqual("echo 1" & vbCrLf & "echo 2", File.ReadAllText(Script))
        ' After saving, the title shows the file's path.
        Assert.AreEqual("BatchMaker (" & Script & ")", F.Text)
        ' Now that the script has a file, Save writes to it without a dialog.
        F.TBBatch.Text = "echo 3"
        F.MnuEnregistrer.PerformClick()
        Assert.AreEqual("echo 3", File.ReadAllText(Script))
        ' A file with bare LF line breaks is read back with CRLF ones.
        File.WriteAllText(Script, "un" & vbLf & "deux")
        Repondre(Sub(D) D.AcceptButton.PerformClick())
        F.MnuOuvrir.PerformClick()
        Assert.AreEqual("un" & vbCrLf & "deux", F.TBBatch.Text)
        ' Cancelling Open keeps the script.
        Repondre(Sub(D) D.CancelButton.PerformClick())
        F.MnuOuvrir.PerformClick()
        Assert.AreEqual("un" & vbCrLf & "deux", F.TBBatch.Text)
    End Sub

    <Test> Public Sub FileNewClearsTheScriptOnlyAfterConfirmation()
        Montrer()
        F.TBBatch.Text = "echo"
        ' A file name is given so that New has one to forget; the cancelled New keeps it, and the
        ' confirmed one clears it.
        F.SFD.FileName = Path.Combine(Dossier, "s.cmd")
        Repondre(Sub(D) D.CancelButton.PerformClick())
        F.MnuNouveau.PerformClick()
        Assert.AreEqual("echo", F.TBBatch.Text)
        Repondre(Sub(D) D.AcceptButton.PerformClick())
        F.MnuNouveau.PerformClick()
        Assert.AreEqual("", F.TBBatch.Text)
        Assert.AreEqual("", F.SFD.FileName)
    End Sub

    <Test> Public Sub FileQuitClosesTheWindow()
        Montrer()
        F.MnuQuitter.PerformClick()
        ' Quit closes the window, and closing a form shown with Show disposes it.
        Assert.IsTrue(F.IsDisposed)
    End Sub

    <Test> Public Sub InsertPutsTimesDatesAndPathsWhereTheFocusIs()
        Dim Programme As String = Path.Combine(Dossier, "p r.exe")
        File.WriteAllText(Programme, "")
        SchemaDir()
        Montrer()
        Choisir("DIR")
        ' The active control decides where the insertions go.
        F.ActiveControl = F.TBBatch
        F.MnuHeure2.PerformClick()
        F.TBBatch.SelectedText = " "
        F.MnuHeure3.PerformClick()
        StringAssert.IsMatch("^\d{6} \d{4}$", F.TBBatch.Text)
        F.TBBatch.SelectedText = " "
        F.OFDAcc.InitialDirectory = Dossier
        F.OFDAcc.FileName = Programme
        Repondre(Sub(D) D.AcceptButton.PerformClick())
        F.MnuChemAcc.PerformClick()
        ' A path added to the editor is quoted and placed at the caret, here after the space typed
        ' just before.
        StringAssert.EndsWith(" """ & Programme & """", F.TBBatch.Text)
        ' In an option field, the path replaces the whole text and a date goes in at the caret.
        Dim Champ As Control = Controle("RecT")
        Champ.Text = "x"
        F.ActiveControl = Champ
        Repondre(Sub(D) D.AcceptButton.PerformClick())
        F.MnuChemAcc.PerformClick()
        Assert.AreEqual("""" & Programme & """", Champ.Text)
        Champ.Text = ""
        F.MnuDate6.PerformClick()
        Assert.AreEqual(Format(Now(), "yyMMdd"), Champ.Text)
    End Sub

    <Test> Public Sub AboutShowsTheVersionAndOkClosesIt()
        Montrer()
        Dim Vu As String = Nothing
        Repondre(Sub(D)
                     ' The text is read before OK closes the dialog.
                     Vu = DirectCast(D, apropos).NumVer.Text
                     DirectCast(D, apropos).BtnOk.PerformClick()
                 End Sub)
        F.MnuApropos.PerformClick()
        ' The window is enabled again once the dialog has closed.
        Assert.IsTrue(F.Enabled)
        Assert.AreEqual("Version : " & GetType(BM).Assembly.GetCustomAttributes(False).OfType(Of Reflection.AssemblyInformationalVersionAttribute).Single().InformationalVersion, Vu)
    End Sub

    <Test> Public Sub TesterRunsTheScriptThroughTheCommandInterpreter()
        ' A cmd of the test's own, first on PATH, keeps a copy of the file it is given to run.
        Dim Cmd As String = Path.Combine(Dossier, "cmd")
        ' The script copies its second argument, the file that follows /c, into vu.txt in the
        ' current directory, which is set to the test folder below.
        File.WriteAllText(Cmd, "#!/bin/sh" & vbLf & "cp ""$2"" vu.txt" & vbLf)
        ' Without the execute bit, the script would not be run when cmd is looked up on PATH.
        Process.Start("chmod", "+x " & Cmd).WaitForExit()
        Dim Chemin As String = Environment.GetEnvironmentVariable("PATH")
        Dim Courant As String = Environment.CurrentDirectory
        ' Putting the folder first on PATH makes this cmd the one found.
        Environment.SetEnvironmentVariable("PATH", Dossier & Path.PathSeparator & Chemin)
        Environment.CurrentDirectory = Dossier
        Try
            Montrer()
            F.TBBatch.Text = "echo 1"
            F.MnuTest.PerformClick()
        Finally
            Environment.SetEnvironmentVariable("PATH", Chemin)
            Environment.CurrentDirectory = Courant
        End Try
        ' The script is run with "@pause" appended on a line of its own.
        Assert.AreEqual("echo 1" & vbCrLf & "@pause", File.ReadAllText(Path.Combine(Dossier, "vu.txt")))
        ' The temporary test*.cmd file is gone by the time the click returns.
        Assert.IsEmpty(Directory.GetFiles(Dossier, "test*.cmd"))
    End Sub

End Class
