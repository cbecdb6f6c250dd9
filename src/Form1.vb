' An installer wizard form for a CAD add-on. On load it reads the registry for CAD install folders
' and lists those that contain a known executable. Picking a list entry or browsing fills the
' target folder box. The continue button copies the add-on files into a CalberixCAD subfolder and
' hooks a startup LISP file. It then switches the form to a result page, where the same button
' closes it.
Imports System.IO
Imports Microsoft.Win32
Public Class Form1

#Region "ovladanie pre sprievodcu"
    Private Sub prehladaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prehladaj.Click
        If browserDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            cesta.Text = browserDialog.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Fills zozver from two registry roots. The counter i is incremented before each store, so
    ''' slot 0 stays Nothing and found folders sit in order from slot 1.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim path, keyname As RegistryKey
        Dim subkeys, subk, firmkeysString As Array
        Dim cad As String
        Dim cadzl As String
        Dim subkeysSt, firmkeysSt As String
        Dim locationSt As String
        Dim locations(99) As String
        Dim i As Integer

        'v registroch existuje stroj aj pohodlne oddelovaci riadok stary dobry autodesk
        keyname = Registry.LocalMachine.OpenSubKey("SOFTWARE\Autodesk\AutoCAD\")
        If keyname IsNot Nothing Then
            subkeys = keyname.GetSubKeyNames()
            For Each subkeysSt In subkeys
                path = Registry.LocalMachine.OpenSubKey("SOFTWARE\Autodesk\AutoCAD\" + subkeysSt)
                ' Each release key is read two levels deep: the release name, then its first child
                ' key, which holds AcadLocation.
                subk = path.GetSubKeyNames()
                path.Close()
                ' Only the first subkey under each release is read; a release without one is skipped.
                If subk.Length = 0 Then Continue For
                path = Registry.LocalMachine.OpenSubKey("SOFTWARE\Autodesk\AutoCAD\" + subkeysSt + "\" & subk(0))
                cad = path.GetValue("AcadLocation")
                path.Close()
                ' isacad returns "0" when none of its executables is in the folder, so only
                ' folders with a recognized program are listed.
                If isacad(cad) <> "0" Then
                    i = i + 1
                    locations(i) = cad
                End If
            Next
            keyname.Close()
        End If
        'a temne a pokryte regouno-zelenoorosou plesnou cinske vlady
        keyname = Registry.LocalMachine.OpenSubKey("SOFTWARE\Chinaweal Longteng\")
        If keyname IsNot Nothing Then
            firmkeysString = keyname.GetSubKeyNames()
            For Each firmkeysSt In firmkeysString
                path = Registry.LocalMachine.OpenSubKey("SOFTWARE\Chinaweal Longteng\" + firmkeysSt)
                cadzl = path.GetValue("Location")
                path.Close()
                If isacad(cadzl) <> "0" Then
                    i = i + 1
                    locations(i) = cadzl
                End If
            Next
            keyname.Close()
        End If

        'spracovanie vysledko
        For Each locationSt In locations
            ' Unfilled array slots hold Nothing, which fails TypeOf … Is String, so only found
            ' folders are added.
            If TypeOf locationSt Is String Then
                zozver.Items.Add(locationSt)
            End If
        Next
        ' Selects the last folder found, which raises SelectedIndexChanged and fills cesta. With
        ' an empty list this is -1, meaning no selection.
        zozver.SelectedIndex = zozver.Items.Count - 1
        If zozver.Items.Count = 0 Then
            ziadny.Visible = True
        End If
    End Sub

    Private Sub zozver_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zozver.SelectedIndexChanged
        cesta.Text = zozver.SelectedItem
        ' Keeps the browse dialog starting at the chosen folder.
        browserDialog.SelectedPath = zozver.SelectedItem

    End Sub

    Private Sub zrus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zrus.Click
        Me.Close()
    End Sub

    Private Sub pokracuj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pokracuj.Click
        Dim typcadu As String
        Dim stav As Integer


        ' The type is worked out from the folder box before any branch, so the install and zaver
        ' both get the same value.
        typcadu = isacad(cesta.Text)
        ' Once zaver has shown the result panel, this button acts as the finish button.
        If vysledok.Visible = True Then
            Me.Close()
        Else
            If typcadu <> "0" Then
                stav = instaluj(typcadu)
            Else
                Dim result As DialogResult = MessageBox.Show("Autocad prevdepodobne nie je v zadanej zložke, chete napriek tomu pokračovať ?", "Upozornenie", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
                If result = Windows.Forms.DialogResult.Yes Then
                    stav = instaluj(typcadu)
                End If
            End If
            ' stav stays 0 when the user declines or instaluj fails, so no result is shown.
            If stav > 0 Then
                zaver(stav, typcadu)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns 0 when it stops before copying (no folder, or the old add-on folder can't be
    ''' deleted), 1 on full success, 3 when any file copy failed, and 2 when no startup LISP file
    ''' was found. A 2 replaces an earlier 3. The local vysledok hides the form control of the same
    ''' name.
    ''' </summary>
    Function instaluj(ByVal typcadu)
        Dim cesta0 = AppDomain.CurrentDomain.BaseDirectory ' cesta k nasej zlozke

        Dim textlsp, cestaAutocad, obsah, novystr, menu, doclsp As String
        Dim vysledok, zmensit, j As Integer
        Dim objekt, dwgsubory
        Dim datumins As Date


        cestaAutocad = cesta.Text 'cesta k zložke AutoCADu

        doclsp = ""

        'skontroluj, či existuje zložka AutoCADu
        If Directory.Exists(cestaAutocad) = False Then
            MessageBox.Show("Cieľová zložka za nenašla", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return (0)
        End If

        'Skopiť súbory CalberixCAD 
        ' skontroluj, či uz calberix existuje
        vysledok = 1

        ' Deleting the old folder first means the later File.Copy calls, which don't overwrite,
        ' meet no existing files.
        If Directory.Exists(cestaAutocad & "/CalberixCAD") Then
            'vymazať calberix zložku pretože teraz si ju môžete vymazať sami
            Try
                Directory.Delete(cestaAutocad & "/CalberixCAD", True)
            Catch ex As Exception
                MessageBox.Show("Ukončite všetky programy a skúste inštaláciu zopakovať", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return (0)
            End Try
        End If

        'skopíruj súbory
        Directory.CreateDirectory(cestaAutocad & "/CalberixCAD")
        Directory.CreateDirectory(cestaAutocad & "/CalberixCAD/dwg")
        dwgsubory = Directory.GetFiles(cesta0 & "dwg")

        'načitaj súbor calberixdoc.lsp, nahraď dátum a cestu k meniu
        obsah = File.ReadAllText(cesta0 & "calberixdoc.lsp")
        datumins = System.DateTime.Now

        ' The date goes in through its default string conversion for the current culture.
        obsah = obsah.Replace("datuminstalacie", datumins)
        ' The relative menu path becomes absolute with forward slashes. "C:\Prog\CAD" gives
        ' "C:/Prog/CAD/CalberixCAD/calberix.mnu". novystr is the block later written or appended.
        novystr = obsah.Replace("CalberixCAD/calberix.mnu", cestaAutocad.replace("\", "/") & "/CalberixCAD/calberix.mnu")

        'zkopíruj všetky súbory okrem *.dwg
        For Each textlsp In New String() {"calberix.mnu", "info.dcl", "wellcome.dcl", "readme.doc"}
            Try
                ' A failed copy is reported and marked as result 3, but the loop goes on with the
                ' remaining files.
                File.Copy(cesta0 & textlsp, cestaAutocad & "\CalberixCAD\" & textlsp)
            Catch e As Exception
                MsgBox(e.Message)
                vysledok = 3
            End Try
        Next

        'skopírovať *.dwg do zložky s dwg
        For Each objekt In dwgsubory
            Try
                ' Path.GetFileName takes the drawing's own name: "C:\setup\dwg\a.dwg" gives "a.dwg",
                ' joined as "...\CalberixCAD\dwg\a.dwg".
                File.Copy(objekt, cestaAutocad & "\CalberixCAD\dwg\" & Path.GetFileName(objekt))
            Catch e As Exception
                MsgBox(e.Message)
                vysledok = 3
            End Try
        Next

        ' For this program type, the add-on is loaded through the AppAutoLoad.app list instead of
        ' a support doc file.
        If typcadu = "zwcad" Then
            'súbor AppAutoLoad.app existuje?
            If File.Exists(cestaAutocad & "\AppAutoLoad.app") = True Then
                'načítaj jeho obsah
                obsah = File.ReadAllText(cestaAutocad & "\AppAutoLoad.app").Trim + vbNewLine
            Else
                'začína od nuly
                obsah = ""
            End If
            ' The check for CalberixCAD keeps a reinstall from adding a second entry. Trim plus
            ' vbNewLine puts the new path on its own line.
            If InStr(obsah, "CalberixCAD") = 0 Then
                menu = obsah + (cestaAutocad & "\CalberixCAD\calberixzwc.lsp").Replace("\", "/")
                File.WriteAllText(cestaAutocad & "\AppAutoLoad.app", menu)
            End If

            'skopíruj calberixzwc
            File.WriteAllText(cestaAutocad & "\CalberixCAD\calberixzwc.lsp", novystr)
        Else
            '50 krokov dozadu verzie autocadu ...
            For j = 0 To 50
                ' čislo dvojciferné?
                If j < 10 Then
                    ' A single digit needs the extra zero: j=9 gives acad2009doc.lsp, and j=10
                    ' gives acad2010doc.lsp.
                    textlsp = "acad200" & j & "doc.lsp"
                Else
                    textlsp = "acad20" & j & "doc.lsp"
                End If

                If File.Exists(cestaAutocad & "\support\" & textlsp) = True Then
                    doclsp = textlsp
                End If
            Next
            ' For strings, Nothing compares equal to "", so this is true only when a file was
            ' found.
            If doclsp <> Nothing Then
                ' The backup cannot clash with an old one because the CalberixCAD folder was just
                ' deleted and recreated.
                File.Copy(cestaAutocad & "\support\" & doclsp, cestaAutocad & "\CalberixCAD\" & doclsp & ".zal")
                obsah = File.ReadAllText(cestaAutocad & "\support\" & doclsp)

                'vymaž predošlú verziu
                zmensit = InStr(obsah, ";---CalberixCAD-ZACIATOK---") - 1
                If zmensit > 0 Then
                    ' Keeps the text before the start marker and the text after the end marker,
                    ' then appends the new block. The end marker is 25 characters long. If InStr
                    ' finds it at 101, Substring(125) begins just past it.
                    novystr = obsah.Substring(0, zmensit) + obsah.Substring(InStr(obsah, ";---CalberixCAD-KONIEC---") + 24) + novystr
                Else
                    novystr = obsah + novystr
                End If

                'ulož doc
                File.WriteAllText(cestaAutocad & "\support\" & doclsp, novystr)
            Else
                ' 2 means the files were copied but no startup file was changed.
                vysledok = 2
            End If
        End If

        Return (vysledok)

    End Function


    'ked existuje, vrat typ cadu 
    Function isacad(ByVal p As String)
        If File.Exists(p + "/acad.exe") = True Then
            Return ("acad")
        End If
        If File.Exists(p + "/aclt.exe") = True Then
            Return ("aclt")
        End If
        If File.Exists(p + "/zwcad.exe") = True Then
            Return ("zwcad")
        End If
        Return ("0")
    End Function

    ''' <summary>
    ''' Turns the wizard into its result page. z picks the message, and typcadu decides whether the
    ''' launch link is shown.
    ''' </summary>
    Sub zaver(ByVal z As Integer, ByVal typcadu As String)
        vysledok.Visible = True
        pokracuj.Text = "Ukončiť"
        zrus.Visible = False
        vyberte.Text = "Inštalácia je ukončená"
        vyberte2.Text = ""
        If typcadu = "0" Then
            linka.Visible = False
        Else
            linka.Visible = True
            ' The folder box becomes the executable path for linka. "C:\CAD" with "acad" gives
            ' "C:\CAD\acad.exe".
            cesta.Text = cesta.Text & "\" & typcadu & ".exe"
        End If
        If z = 1 Then
            nadpis.Text = "Gratulujeme"
            koniectx.Text = vbNewLine & "CalberixCAD 2010 je úspešne nainštalovaný"
            navod.Visible = False
        ElseIf z = 2 Then
            nadpis.Text = "Neúplná inštalácia"
            koniectx.Text = "Súbory sú skopírované v zadanej zložke, ale automatickú inštaláciu sa nepodarilo dokončiť. Pokračujte podľa návodu na inštaláciu od bodu ""5a"""
            navod.Visible = True
        ElseIf z = 3 Then
            nadpis.Text = "Neúplná inštalácia"
            koniectx.Text = "Niektoré z inštalačných súborov sa nedali skopírovať"
            navod.Visible = True
        End If

    End Sub
    Private Sub linka_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linka.LinkClicked
        ' At this point cesta.Text holds the executable path that zaver built.
        System.Diagnostics.Process.Start(cesta.Text)
        Me.Close()
    End Sub
    Private Sub navod_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles navod.LinkClicked
        ' Opens the installation guide document from the installer's own folder with its
        ' associated program, then closes the wizard.
        System.Diagnostics.Process.Start(AppDomain.CurrentDomain.BaseDirectory + "\Návod na inštaláciu.doc")
        Me.Close()
    End Sub
#End Region
End Class
