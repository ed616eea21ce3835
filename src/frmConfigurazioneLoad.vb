' Fills the configuration form when it loads. It shows the mail-parameter panel depending on
' whether an email address is saved, binds every drop-down to a code/name list, and only then
' calls leggiConfig to load stored values into the controls. Each drop-down shows Nome and stores
' Codice, and EsigibilitaIVA instances are reused as plain code/name pairs for the hand-built
' lists. leggiConfig walks the controls of six tab pages and, when chkNMail is checked, those of
' grpNmail, handing each control to getValues.
Option Compare Text
Imports System.Windows.Forms
Imports FatturaElettronica
Imports FatturaElettronica.Tabelle
Imports System.Linq

Partial Public Class frmConfigurazione
    Inherits System.Windows.Forms.Form

    Private Sub frmConfigurazione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Option Compare Text makes this empty-string test case-insensitive; a missing or empty
        ' address shows the parameter panel, while lblCercaEmail stays hidden in both branches.
        If IsNothing(My.Settings.emailaddress) OrElse My.Settings.emailaddress = String.Empty Then
            Me.pnlParametriEmail.Visible = True
            Me.lblCercaEmail.Visible = False
        Else
            Me.pnlParametriEmail.Visible = False
            Me.lblCercaEmail.Visible = False
        End If

        ' Security choices for the incoming-mail combo; the codes are not in numeric order, so
        ' Auto (code 1) is listed first and becomes the initial selection.
        Dim listaSecurity As New List(Of Tabella)
        listaSecurity.Add(New EsigibilitaIVA() With {.Codice = "1", .Nome = "Auto"})
        listaSecurity.Add(New EsigibilitaIVA() With {.Codice = "0", .Nome = "Nessuno"})
        listaSecurity.Add(New EsigibilitaIVA() With {.Codice = "2", .Nome = "Ssl/Tls"})
        listaSecurity.Add(New EsigibilitaIVA() With {.Codice = "4", .Nome = "StartTls"})

        ' An identical but separate list for SMTP: two combo boxes bound to one list object share
        ' a currency manager in the form's binding context, so choosing in one would change the
        ' other.
        Dim listaSecuritySMTP As New List(Of Tabella)
        listaSecuritySMTP.Add(New EsigibilitaIVA() With {.Codice = "1", .Nome = "Auto"})
        listaSecuritySMTP.Add(New EsigibilitaIVA() With {.Codice = "0", .Nome = "Nessuno"})
        listaSecuritySMTP.Add(New EsigibilitaIVA() With {.Codice = "2", .Nome = "Ssl/Tls"})
        listaSecuritySMTP.Add(New EsigibilitaIVA() With {.Codice = "4", .Nome = "StartTls"})

        With Me.ddemailSSO
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = listaSecurity
        End With

        With Me.ddemailsmtpSSO
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = listaSecuritySMTP
        End With


        'carica nazione
        With Me.idPaeseDatiAnagrafici
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            ' The list goes to clsmain.addEmptyVoiceToList together with a placeholder item whose
            ' Codice is empty and Nome is "...", a pattern repeated for the other optional
            ' drop-downs below.
            .DataSource = clsmain.addEmptyVoiceToList(New IdPaese().List.ToList(), New IdPaese() With {.Codice = "", .Nome = "..."}, False)
        End With
        'carica provincia sede
        With Me.provinciaSede
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = New Provincia().List.ToList()
        End With
        'carica nazione sede
        With Me.nazioneSede
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = New IdPaese().List.ToList()
        End With
        'carica regime fiscale
        With Me.ddregimefiscale
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = New RegimeFiscale().List.ToList()
        End With
        'carica provincia cp iscrizione albo
        With Me.CPAlboProvincia
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = clsmain.addEmptyVoiceToList(New Provincia().List.ToList(), New IdPaese() With {.Codice = "", .Nome = "..."}, False)
        End With
        With Me.ddregimefiscale
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = New RegimeFiscale().List.ToList()
        End With
        'carica decimali arrotondamento
        Dim elencoDecimali As New List(Of Tabella)
        ' Only 2 and 3 decimals are offered, with Codice and Nome holding the same text.
        elencoDecimali.Add(New EsigibilitaIVA() With {.Codice = "2", .Nome = "2"})
        elencoDecimali.Add(New EsigibilitaIVA() With {.Codice = "3", .Nome = "3"})
        With Me.dddecimali
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = elencoDecimali
        End With

        With Me.Ufficio
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = clsmain.addEmptyVoiceToList(New Provincia().List.ToList(), New IdPaese() With {.Codice = "", .Nome = "..."}, False)
        End With
        With Me.Ufficio
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = clsmain.addEmptyVoiceToList(New Provincia().List.ToList(), New IdPaese() With {.Codice = "", .Nome = "..."}, False)
        End With
        'stato liquidazione
        With Me.StatoLiquidazione
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = clsmain.addEmptyVoiceToList(New FatturaElettronica.Tabelle.StatoLiquidazione().List.ToList(), New IdPaese() With {.Codice = "", .Nome = "..."}, False)
        End With
        With Me.SocioUnico
            .DisplayMember = "Nome"
            .ValueMember = "Codice"
            .DataSource = clsmain.addEmptyVoiceToList(New FatturaElettronica.Tabelle.SocioUnico().List.ToList(), New IdPaese() With {.Codice = "", .Nome = "..."}, False)
        End With

        ' Called after every DataSource is set, so the combo boxes already hold their items when
        ' stored values are read into them.
        leggiConfig()
    End Sub

    Function leggiConfig()
        ' Tab pages are processed in the order 5, 1, 3, 4, 6, 2, and only each page's direct child
        ' controls are passed to getValues.
        For Each cntrl As Control In Me.TabPage5.Controls
            getValues(cntrl)
        Next

        For Each cntrl As Control In Me.TabPage1.Controls
            getValues(cntrl)
        Next

        For Each cntrl As Control In Me.TabPage3.Controls
            getValues(cntrl)
        Next

        For Each cntrl As Control In Me.TabPage4.Controls
            getValues(cntrl)
        Next

        For Each cntrl As Control In Me.TabPage6.Controls
            getValues(cntrl)
        Next

        For Each cntrl As Control In Me.TabPage2.Controls
            getValues(cntrl)
        Next

        ' grpNmail is read only if chkNMail is checked at this point, which is after all the tab
        ' pages have been processed.
        If Me.chkNMail.Checked Then
            For Each cntrl As Control In Me.grpNmail.Controls
                getValues(cntrl)
            Next
        End If


    End Function


End Class
