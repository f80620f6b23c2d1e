' A form for assembling a Windows batch script by picking commands from schema files. On load,
' each .bsch file in the Schemas\CMD folder becomes a list entry. Selecting an entry makes
' OuvrirPCom build check boxes, text boxes and labels in POptions and fill SComL with one switch
' per input control, in the same order. BTNAjouter_Click then walks those controls in panel order,
' indexing SComL by position, to build the command line and insert it into TBBatch. It also writes
' each value to a per-schema registry key, which OuvrirPCom reads back as the defaults the next
' time that schema is opened. The menus open, save and test-run the script, and insert paths,
' times and dates at the caret.
Option Explicit On 

Imports Microsoft.Win32
Imports System.IO

Public Class BM

    Shared URLApp As New FileInfo(Application.ExecutablePath)
    ''' <summary>
    ''' Schemas are looked up in a Schemas\CMD folder beside the running executable.
    ''' </summary>
    Public ConstLocSchemas As String = URLApp.DirectoryName & "\Schemas\CMD"
    ''' <summary>
    ''' Switch text for each RecC/RecT control, in the order they were added to POptions; OuvrirPCom
    ''' rebuilds it and BTNAjouter_Click indexes it by a running control count.
    ''' </summary>
    Public SComL() As String

    Public TailleTBB As Long = -1
    ''' <summary>
    ''' Reset to 1 by OuvrirPCom and raised once per schema line, so each new control's TabIndex
    ''' follows its line's position in the file.
    ''' </summary>
    Public TabStopC As Long = 1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub BM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim FI As FileInfo

        For Each FI In New DirectoryInfo(ConstLocSchemas).GetFiles

            ' The extension check ignores case, so files ending in .BSCH are listed as well.
            If FI.Extension.ToLower = ".bsch" Then AjouterLst(FI.FullName)

        Next

    End Sub

    Private Sub BTNAjouter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNAjouter.Click

        ' The "@" prefix stops cmd from echoing the line when it runs; SubItems(2) is the command
        ' text, which is the third line of the schema as read by AjouterLst.
        Dim Com As String = IIf(CBMasque.Checked, "@", "") & LVListe.SelectedItems(0).SubItems(2).Text
        Dim FF As Integer
        Dim FC As Long = 0

        FF = FreeFile()
        FileOpen(FF, LVListe.SelectedItems(0).SubItems(3).Text, OpenMode.Input, OpenAccess.Read)

        Dim FI As New FileInfo(LVListe.SelectedItems(0).SubItems(3).Text)

        Dim OneCtrl As Control
        Dim ActCB As CheckBox
        Dim ActTB As TextBox

        ' Same key path that OuvrirPCom reads from: schema folder name, then schema file name,
        ' under the current user's hive.
        With Registry.CurrentUser.CreateSubKey("Software\CalteVia\BatchMaker\" & FI.Directory.Name & "\" & FI.Name)
            ' FC only advances on RecC and RecT controls and skips labels, so it matches the index
            ' OuvrirPCom gave each control's switch in SComL.
            For Each OneCtrl In POptions.Controls
                Select Case OneCtrl.Name
                    Case "RecC"
                        ActCB = OneCtrl
                        If ActCB.Checked Then Com = Com & " " & SComL(FC)
                        ' Boolean.GetHashCode gives 1 or 0, so check boxes are stored as an
                        ' integer under the bare switch name, which is the key OuvrirPCom reads as
                        ' the checked default.
                        .SetValue(SComL(FC), ActCB.Checked.GetHashCode)
                        FC = FC + 1
                    Case "RecT"
                        ActTB = OneCtrl
                        ' Text that is empty or made only of quote characters adds nothing to the
                        ' command, but its value is still saved below.
                        If ActTB.Text.Trim(ControlChars.Quote).Length > 0 Then
                            ' A value containing a space is wrapped in quotes, and the quotes are
                            ' written back into the text box. For example, C:\My Dir becomes
                            ' "C:\My Dir".
                            If UBound(Split(ActTB.Text, " ")) > 0 Then
                                If Not Strings.Left(ActTB.Text, 1) = ControlChars.Quote Then ActTB.Text = ControlChars.Quote & ActTB.Text
                                If Not Strings.Right(ActTB.Text, 1) = ControlChars.Quote Then ActTB.Text = ActTB.Text & ControlChars.Quote
                            End If
                            ' The switch and value are joined with no space between them, so a
                            ' switch such as /o: has to carry its own separator.
                            Com = Com & " " & SComL(FC) & ActTB.Text
                        End If
                        ' Text values are keyed by switch plus control index, matching the
                        ' ALigne(1) & SComL.Length - 1 key in OuvrirPCom, so two text boxes
                        ' sharing a switch keep separate values.
                        .SetValue(SComL(FC) & FC, ActTB.Text)
                        FC = FC + 1
                End Select
            Next
            .Close()
        End With

        FileClose(FF)

        ' Moves the caret forward to the first CR or LF after it, or to the end of the text if
        ' none is found, so the new command goes after the current line instead of splitting it.
        If TBBatch.SelectionStart > -1 Then
            Dim TDep As Long
            For TDep = TBBatch.SelectionStart To TBBatch.Text.Length - 1
                If TBBatch.Text.Substring(TDep, 1) = vbCrLf Or TBBatch.Text.Substring(TDep, 1) = vbLf Or TBBatch.Text.Substring(TDep, 1) = vbCr Then
                    Exit For
                End If
            Next
            TBBatch.SelectionStart = TDep
        End If
        ' A CRLF is prefixed only when Retour is on, the script is not empty and the text before
        ' the caret does not already end with a line feed.
        TBBatch.SelectedText = IIf(CBRetour.Checked AndAlso TBBatch.Text.Length > 0 AndAlso Not Strings.Right(Strings.Left(TBBatch.Text, TBBatch.SelectionStart), 1) = vbLf, vbCrLf, "") & Com

    End Sub
    Public Sub AjCtrlCB(ByVal ACCBIntitule As String, Optional ByVal ACCBChecked As Boolean = False, Optional ByVal ACCBOblig As Boolean = False)
        POptions.AutoScroll = False
        Dim NouCB As New CheckBox
        ' Each new control is stacked directly below the last control in the panel; the first one
        ' stays at Top 0.
        If POptions.Controls.Count > 0 Then NouCB.Top = POptions.Controls(POptions.Controls.Count - 1).Top + POptions.Controls(POptions.Controls.Count - 1).Height
        NouCB.Left = 8
        NouCB.Text = ACCBIntitule
        NouCB.Name = "RecC"
        ' Check boxes and text boxes share TabStopC, so tab order follows the schema line order.
        NouCB.TabIndex = TabStopC
        NouCB.TabStop = True
        NouCB.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        NouCB.Checked = ACCBChecked
        NouCB.FlatStyle = FlatStyle.Flat
        ' Leaves an 8-pixel margin on each side, and the right anchor keeps it as the panel
        ' resizes.
        NouCB.Width = POptions.Width - NouCB.Left - 8
        TT.SetToolTip(NouCB, NouCB.Text)
        ' Required options are shown in red; nothing else enforces them.
        If ACCBOblig Then NouCB.ForeColor = System.Drawing.Color.Red
        POptions.Controls.Add(NouCB)
        POptions.AutoScroll = True
    End Sub
    Public Sub AjCtrlL(ByVal ACLContenu As String)
        POptions.AutoScroll = False
        Dim NouL As New Label
        If POptions.Controls.Count > 0 Then NouL.Top = POptions.Controls(POptions.Controls.Count - 1).Top + POptions.Controls(POptions.Controls.Count - 1).Height
        NouL.Left = 8
        NouL.Font = New Font(BTNAjouter.Font.FontFamily, 8, FontStyle.Italic)
        ' A leading "!" is removed and marks the label with a yellow background, so "!Note" shows
        ' as Note on yellow.
        If Strings.Left(ACLContenu, 1) = "!" Then
            ACLContenu = Strings.Right(ACLContenu, ACLContenu.Length - 1)
            NouL.BackColor = Color.Yellow
        End If
        NouL.TabStop = False
        NouL.Text = ACLContenu
        NouL.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        NouL.FlatStyle = FlatStyle.Flat
        NouL.AutoSize = True
        TT.SetToolTip(NouL, NouL.Text)
        POptions.Controls.Add(NouL)
        POptions.AutoScroll = True
    End Sub
    Public Sub AjCtrlTB(ByVal ACTBIntitule As String, Optional ACTBText As String = "", Optional ByVal ACTBOblig As Boolean = False)
        POptions.AutoScroll = False
        Dim NouTB As New TextBox
        Dim NouL As New Label
        ' The label and text box share this Top; the label is added first, so the text box ends up
        ' last in the panel and the next control stacks below it.
        If POptions.Controls.Count > 0 Then NouTB.Top = POptions.Controls(POptions.Controls.Count - 1).Top + POptions.Controls(POptions.Controls.Count - 1).Height
        NouL.AutoSize = True
        NouL.Left = 8
        NouL.Text = ACTBIntitule & " : "
        ' Centres the label vertically against the text box's height.
        NouL.Top = NouTB.Top + (NouTB.Height - NouL.Height) / 2
        ' The label sizes itself to its text, so the text box starts right after the caption.
        NouTB.Left = NouL.Left + NouL.Width
        NouTB.Text = ACTBText
        NouTB.Name = "RecT"
        NouTB.TabIndex = TabStopC
        NouTB.TabStop = True
        NouTB.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        ' Allowing drops lets the box accept dragged content; for a required option, the label is
        ' coloured red rather than the box.
        NouTB.AllowDrop = True
        POptions.Controls.Add(NouL)
        NouTB.BorderStyle = BorderStyle.FixedSingle
        NouTB.Width = POptions.Width - NouTB.Left - 8
        TT.SetToolTip(NouTB, ACTBIntitule)
        If ACTBOblig Then NouL.ForeColor = Color.Red
        POptions.Controls.Add(NouTB)
        POptions.AutoScroll = True
    End Sub
    Public Sub OuvrirPCom(ByVal OPCChemin As String)
        ' Every later error in this method is skipped as well, and execution carries on at the
        ' next statement.
        On Error Resume Next
        Dim FF As Integer
        Dim ALigneBrut As String
        Dim ALigne() As String

        FF = FreeFile()
        FileOpen(FF, OPCChemin, OpenMode.Input)

        POptions.Controls.Clear()

        TabStopC = 1

        ' Leaves SComL as an empty array, so SComL.Length is 0 before the first switch is
        ' appended.
        ReDim SComL(-1)

        ' A schema that cannot be opened leaves the panel empty: EOF would fail on every pass.
        If Err.Number <> 0 Then Exit Sub

        Dim FI As New FileInfo(OPCChemin)

        Dim Clef As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\CalteVia\BatchMaker\" & FI.Directory.Name & "\" & FI.Name)

        ' A schema line with tabs holds kind, switch, caption and default value. A line without
        ' tabs becomes a label, but only after some control exists, which keeps the header lines
        ' read by AjouterLst out of the panel.
        Do While Not EOF(FF)

            TabStopC = TabStopC + 1
            ALigneBrut = LineInput(FF)

            ALigne = Split(ALigneBrut, vbTab)

            If UBound(ALigne) > 0 Then

                ' Pads missing fields so ALigne(2) and ALigne(3) can always be indexed, for
                ' example when a line has only kind and switch.
                ReDim Preserve ALigne(3)

                If ALigne(3).Length = 0 Then ALigne(3) = ""

                ' Every line containing a tab appends its switch here; a kind that creates no
                ' control takes it back, so SComL keeps one switch per control.
                ReDim Preserve SComL(SComL.Length)
                SComL(SComL.Length - 1) = ALigne(1)

                Select Case ALigne(0).ToLower
                    Case "t"
                        ' The saved value from BTNAjouter_Click wins, and field 3 is the fallback.
                        ' A "!" before the kind letter marks the option as required.
                        AjCtrlTB(ALigne(2), Clef.GetValue(ALigne(1) & SComL.Length - 1, ALigne(3)), False)
                    Case "!t"
                        AjCtrlTB(ALigne(2), Clef.GetValue(ALigne(1) & SComL.Length - 1, ALigne(3)), True)
                    Case "c"
                        ' With no saved value, a check box starts checked only when field 3 is
                        ' "c", in any case.
                        AjCtrlCB(ALigne(2), Clef.GetValue(ALigne(1), ALigne(3).ToLower = "c"), False)
                    Case "!c"
                        AjCtrlCB(ALigne(2), Clef.GetValue(ALigne(1), ALigne(3).ToLower = "c"), True)
                    Case Else
                        ' Unknown kinds remove the switch appended above. For example, "x"
                        ' followed by a tab and "/a" leaves SComL unchanged.
                        ReDim Preserve SComL(SComL.Length - 2)
                End Select

            ElseIf POptions.Controls.Count > 0 Then

                Call AjCtrlL(ALigne(0))

            End If

        Loop

        ' A schema with no usable lines still shows a placeholder label, so the panel is never
        ' left blank.
        If POptions.Controls.Count < 1 Then AjCtrlL("Aucune option pour cette fonction")

        Clef.Close()
        Clef = Nothing

        FileClose(FF)

        ' The description comes from an .rtf file with the same base name next to the schema;
        ' otherwise a built-in grey RTF message is shown.
        If File.Exists(Path.ChangeExtension(OPCChemin, ".rtf")) Then
            RTBDesc.LoadFile(Path.ChangeExtension(OPCChemin, ".rtf"))
        Else
            RTBDesc.Rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1036{\fonttbl{\f0\fswiss\fcharset0 Arial;}}{\colortbl ;\red130\green130\blue130;}\viewkind4\uc1\pard\qc\cf1\b\f0\fs18 Aucune description n'est disponible pour cette fonction\cf0\b0\fs20\par}"
        End If

    End Sub
    Public Sub AjouterLst(ByVal ALChemin As String)

        Dim NouI As New ListViewItem
        Dim FF As Integer

        FF = FreeFile()
        FileOpen(FF, ALChemin, OpenMode.Input, OpenAccess.Read)

        ' A schema's first three lines are name, description and command text. A file with fewer
        ' lines makes LineInput throw past end of file, and is not listed.
        Try
            NouI.Text = LineInput(FF)
            ' SubItems(1) holds the description. SubItems(2) holds the command and SubItems(3) the
            ' path, which BTNAjouter_Click and the selection handler read.
            NouI.SubItems.Add(LineInput(FF))
            NouI.SubItems.Add(LineInput(FF))
            NouI.SubItems.Add(ALChemin)

            LVListe.Items.Add(NouI)
        Catch ex As EndOfStreamException
        End Try

        ' Runs whether or not the header was complete, so the file handle is released either way.
        FileClose(FF)

    End Sub

    Private Sub LVListe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVListe.SelectedIndexChanged

        ' BTNAjouter is enabled only while an item is selected, which is what lets
        ' BTNAjouter_Click read SelectedItems(0) directly.
        If LVListe.SelectedItems.Count > 0 Then
            Call OuvrirPCom(LVListe.SelectedItems(0).SubItems(3).Text)
            BTNAjouter.Enabled = True
        Else
            POptions.Controls.Clear()
            BTNAjouter.Enabled = False
        End If

    End Sub

    Private Sub MnuOuvrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOuvrir.Click
        Dim Ligne As String = ""
        Dim FF As Integer = FreeFile()
        If OFD.ShowDialog = DialogResult.OK Then
            TBBatch.Text = ""
            FileOpen(FF, OFD.FileName, OpenMode.Input, OpenAccess.Read)
            While Not EOF(FF)
                Ligne = LineInput(FF)
                ' Lines are joined with CRLF and no trailing line break is added.
                TBBatch.Text = TBBatch.Text & IIf(TBBatch.Text.Length > 0, vbCrLf, "") & Ligne
            End While
            FileClose(FF)
            ' Setting SFD.FileName lets Enregistrer write back to the opened file without asking.
            SFD.FileName = OFD.FileName
            Me.Text = "BatchMaker (" & SFD.FileName & ")"
        End If
    End Sub

    Private Sub MnuChemAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuChemAcc.Click

        If Me.ActiveControl.Name = "RecT" Then
            ' In a schema text box the quoted path replaces the whole value; in the script it is
            ' inserted at the caret.
            If OFDAcc.ShowDialog() = DialogResult.OK Then Me.ActiveControl.Text = ControlChars.Quote & OFDAcc.FileName & ControlChars.Quote
        ElseIf Me.ActiveControl.Name = "TBBatch" Then
            If OFDAcc.ShowDialog() = DialogResult.OK Then TBBatch.SelectedText = ControlChars.Quote & OFDAcc.FileName & ControlChars.Quote
        End If
    End Sub

    Private Sub MnuEnrSous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEnrSous.Click
        Dim FF As Integer
        FF = FreeFile()
        If SFD.ShowDialog = DialogResult.OK Then
            FileOpen(FF, SFD.FileName, OpenMode.Output, OpenAccess.Write)
            Print(FF, TBBatch.Text)
            FileClose(FF)
            ' Keeps the open dialog pointing at the file just saved.
            OFD.FileName = SFD.FileName
            Me.Text = "BatchMaker (" & SFD.FileName & ")"
        End If
    End Sub

    Private Sub MnuEnregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEnregistrer.Click
        Dim FF As Integer
        FF = FreeFile()
        ' MnuNouveau clears SFD.FileName, so the next save after it goes through Save As.
        If SFD.FileName <> "" Then
            FileOpen(FF, SFD.FileName, OpenMode.Output, OpenAccess.Write)
            Print(FF, TBBatch.Text)
            FileClose(FF)
        Else
            Call MnuEnrSous_Click(sender, e)
        End If
    End Sub

    Private Sub MnuTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuTest.Click
        Dim FF As Integer
        Dim Ch As String
        FF = FreeFile()
        ' Time parts are not zero-padded, so 9:05:07.042 gives test95742.cmd, created in the
        ' current directory.
        Ch = "test" & Date.Now.Hour & Date.Now.Minute & Date.Now.Second & Date.Now.Millisecond & ".cmd"
        FileOpen(FF, Ch, OpenMode.Output, OpenAccess.Write)
        ' The appended @pause keeps the console open until a key is pressed.
        Print(FF, TBBatch.Text & vbCrLf & "@pause")
        FileClose(FF)
        ' Waits for the script to finish before the temporary file is deleted.
        Shell(Ch, AppWinStyle.NormalFocus, True)
        Kill(Ch)
    End Sub

    Private Sub BtnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTest.Click
        Call MnuTest_Click(sender, e)
    End Sub

    Private Sub TBBatch_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBBatch.Enter
        ' While the script box has focus, the form has no accept button, so Enter is not routed to
        ' BTNAjouter; it is restored on leave.
        Me.AcceptButton = Nothing
    End Sub

    Private Sub TBBatch_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBBatch.Leave
        Me.AcceptButton = BTNAjouter
    End Sub

    Private Sub TBBatch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBBatch.TextChanged
        ' Line number is the count of CRLF-separated pieces up to one character past the caret.
        ' For example, with "a", CRLF, "b" and the caret at 3, the four characters split into two
        ' pieces, giving "Ligne 2".
        StatBar.Panels(0).Text = "Ligne " & UBound(Split(Strings.Left(TBBatch.Text, TBBatch.SelectionStart + 1), vbCrLf)) + 1 & "/" & TBBatch.Lines.Length
        ' Counts characters, not encoded bytes.
        StatBar.Panels(1).Text = TBBatch.Text.Length & " octets"
    End Sub

    Private Sub TBBatch_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TBBatch.DragEnter
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub TBBatch_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TBBatch.DragDrop
        Dim Donnees As Object = e.Data.GetData(DataFormats.FileDrop)
        ' File drops arrive as an array of paths, which are inserted joined by spaces.
        If TypeOf Donnees Is String() Then
            TBBatch.SelectedText = Join(CType(Donnees, String()), " ")
        Else
            TBBatch.SelectedText = Donnees
        End If
    End Sub

    Private Sub TBBatch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TBBatch.MouseUp
        StatBar.Panels(0).Text = "Ligne " & UBound(Split(Strings.Left(TBBatch.Text, TBBatch.SelectionStart + 1), vbCrLf)) + 1 & "/" & TBBatch.Lines.Length
    End Sub

    Private Sub MnuHeure0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHeure0.Click
        ' Inserts only into the script or a schema text box, replacing the current selection
        ' there; the date menus below follow the same rule.
        If Me.ActiveControl.Name = "TBBatch" Or Me.ActiveControl.Name = "RecT" Then
            Dim tmp As TextBox = Me.ActiveControl
            tmp.SelectedText = Format(Now(), "HH:mm")
        End If
    End Sub

    Private Sub MnuHeure1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHeure1.Click
        If Me.ActiveControl.Name = "TBBatch" Or Me.ActiveControl.Name = "RecT" Then
            Dim tmp As TextBox = Me.ActiveControl
            tmp.SelectedText = Format(Now(), "HH:mm:ss")
        End If
    End Sub

    Private Sub MnuHeure2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHeure2.Click
        If Me.ActiveControl.Name = "TBBatch" Or Me.ActiveControl.Name = "RecT" Then
            Dim tmp As TextBox = Me.ActiveControl
            ' Compact form for file names, for example 14:07:09 inserts 140709.
            tmp.SelectedText = Format(Now(), "HHmmss")
        End If
    End Sub
    Private Sub MnuHeure3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHeure3.Click
        If Me.ActiveControl.Name = "TBBatch" Or Me.ActiveControl.Name = "RecT" Then
            Dim tmp As TextBox = Me.ActiveControl
            tmp.SelectedText = Format(Now(), "HHmm")
        End If
    End Sub

    Private Sub MnuDate0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDate0.Click
        If Me.ActiveControl.Name = "TBBatch" Or Me.ActiveControl.Name = "RecT" Then
            Dim tmp As TextBox = Me.ActiveControl
            tmp.SelectedText = Format(Now(), "dd-MM-yy")
        End If
    End Sub

    Private Sub MnuDate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDate1.Click
        If Me.ActiveControl.Name = "TBBatch" Or Me.ActiveControl.Name = "RecT" Then
            Dim tmp As TextBox = Me.ActiveControl
            tmp.SelectedText = Format(Now(), "dd/MM/yy")
        End If
    End Sub

    Private Sub MnuDate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDate2.Click
        If Me.ActiveControl.Name = "TBBatch" Or Me.ActiveControl.Name = "RecT" Then
            Dim tmp As TextBox = Me.ActiveControl
            tmp.SelectedText = Format(Now(), "MM-dd-yy")
        End If
    End Sub
    Private Sub MnuDate3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDate3.Click
        If Me.ActiveControl.Name = "TBBatch" Or Me.ActiveControl.Name = "RecT" Then
            Dim tmp As TextBox = Me.ActiveControl
            tmp.SelectedText = Format(Now(), "MM/dd/yy")
        End If
    End Sub

    Private Sub MnuDate4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDate4.Click
        If Me.ActiveControl.Name = "TBBatch" Or Me.ActiveControl.Name = "RecT" Then
            Dim tmp As TextBox = Me.ActiveControl
            tmp.SelectedText = Format(Now(), "ddMMyy")
        End If
    End Sub
    Private Sub MnuDate5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDate5.Click
        If Me.ActiveControl.Name = "TBBatch" Or Me.ActiveControl.Name = "RecT" Then
            Dim tmp As TextBox = Me.ActiveControl
            tmp.SelectedText = Format(Now(), "MMddyy")
        End If
    End Sub

    Private Sub MnuDate6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDate6.Click
        If Me.ActiveControl.Name = "TBBatch" Or Me.ActiveControl.Name = "RecT" Then
            Dim tmp As TextBox = Me.ActiveControl
            tmp.SelectedText = Format(Now(), "yyMMdd")
        End If
    End Sub

    Private Sub MnuApropos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuApropos.Click
        Dim FenApropos As New apropos
        FenApropos.ShowDialog(Me)
    End Sub

    Private Sub MnuNouveau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuNouveau.Click
        If MsgBox("Ceci provoquera la perte de ce que vous n'avez pas enregistré", MsgBoxStyle.OkCancel, "Confirmation") = MsgBoxResult.Ok Then
            TBBatch.Text = ""
            ' Clearing the file name makes the next Enregistrer ask for a path.
            SFD.FileName = ""
        End If
    End Sub

    Private Sub MnuQuitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuQuitter.Click
        Me.Close()
    End Sub
End Class
