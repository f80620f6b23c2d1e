' Tests of the main window, driven through BM as the program joins it, against schemas
' written to a folder of their own.
Public Class BMTests

    Private Dossier As String
    Private F As BM

    <SetUp> Public Sub Ouvrir()
        Dossier = Path.Combine(Path.GetTempPath(), "BMTests" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dossier)
    End Sub

    <TearDown> Public Sub Fermer()
        If F IsNot Nothing Then F.Dispose()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\CalteVia\BatchMaker\" & Path.GetFileName(Dossier), False)
        Directory.Delete(Dossier, True)
    End Sub

    Private Sub Schema(ByVal Nom As String, ByVal ParamArray Lignes() As String)
        File.WriteAllText(Path.Combine(Dossier, Nom), Join(Lignes, vbCrLf) & vbCrLf)
    End Sub

    ' Shows the window on the test folder.
    Private Sub Montrer()
        F = New BM
        F.ConstLocSchemas = Dossier
        F.Show()
        Application.DoEvents()
    End Sub

    ' Selects the schema of the given name, as a click in the list does.
    Private Sub Choisir(ByVal Nom As String)
        For Each I As ListViewItem In F.LVListe.Items
            I.Selected = (I.Text = Nom)
        Next
    End Sub

    <Test> Public Sub ListsTheBschFilesOfItsFolder()
        Schema("a.bsch", "A", "Premier", "cmda")
        Schema("b.BSCH", "B", "Second", "cmdb")
        Schema("c.txt", "C", "Autre", "cmdc")
        Montrer()
        Dim Noms = F.LVListe.Items.Cast(Of ListViewItem).Select(Function(I) I.Text & "|" & I.SubItems(1).Text & "|" & I.SubItems(2).Text).OrderBy(Function(T) T).ToArray()
        Assert.AreEqual({"A|Premier|cmda", "B|Second|cmdb"}, Noms)
    End Sub

    <Test> Public Sub SelectingASchemaBuildsItsOptionsAndDescription()
        Schema("d.bsch", "D", "Avec", "dir", "!t" & vbTab & "/A:" & vbTab & "Attributs" & vbTab, "c" & vbTab & "/B" & vbTab & "Bref" & vbTab & "C", "!Note")
        File.WriteAllText(Path.Combine(Dossier, "d.rtf"), "{\rtf1\ansi Aide de D\par}")
        Schema("e.bsch", "E", "Sans", "echo", "!c" & vbTab & "/X" & vbTab & "Croix" & vbTab)
        Montrer()
        Choisir("D")
        Dim C = F.POptions.Controls
        Assert.AreEqual("Attributs : ", C(0).Text)
        Assert.AreEqual(Color.Red, C(0).ForeColor)
        Assert.AreEqual("RecT", C(1).Name)
        Assert.IsTrue(DirectCast(C(2), CheckBox).Checked)
        Assert.AreEqual("Note", C(3).Text)
        Assert.AreEqual(Color.Yellow, C(3).BackColor)
        StringAssert.Contains("Aide de D", F.RTBDesc.Text)
        Choisir("E")
        Assert.IsFalse(DirectCast(F.POptions.Controls(0), CheckBox).Checked)
        Assert.AreEqual(Color.Red, F.POptions.Controls(0).ForeColor)
        StringAssert.Contains("Aucune description", F.RTBDesc.Text)
    End Sub

End Class
