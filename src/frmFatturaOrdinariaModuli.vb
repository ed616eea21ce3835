' Manages the lstmoduli list of optional invoice sections, where each item is found by its string
' Tag. getItemFromTag does the lookup that remModulo and checkmodulo rely on. checkmodulo sets an
' item's check mark and colour: for a new invoice it follows the caller's flag, and otherwise it
' follows whether fbodyitem already holds data for that section. islastchecked reads the current
' selection against the check marks. Option Compare Text makes the plain string comparisons below
' case-insensitive, including the Select Case labels and the "SI" test.
Option Compare Text

Partial Public Class frmFatturaOrdinaria
    Inherits System.Windows.Forms.Form

    Public Sub remModulo(tag As String)

        ' A missing tag gives Nothing, so removal is a silent no-op rather than an error.
        Dim t As ListViewItem = Me.getItemFromTag(tag)

        If Not IsNothing(t) Then
            lstmoduli.Items.Remove(t)
        End If
    End Sub

    Public Sub checkmodulo(checked As Boolean, tag As String)

        ' The tag must match a list item, because t is used below without a null check.
        Dim t As ListViewItem = getItemFromTag(tag)

        ' Starting from unchecked and gray means any tag without a matching Case, or a section
        ' with no data, ends up unchecked.
        t.Checked = False
        t.ForeColor = Color.Gray

        If _new Then

            If checked = False Then
                t.Checked = False
                t.ForeColor = Color.Gray
            Else
                t.Checked = True
                t.ForeColor = Color.Black
            End If

        Else
            ' When editing an existing invoice, the caller's checked flag is ignored. A section is
            ' checked only when its collection in fbodyitem exists and has at least one entry.
            Select Case tag

                Case "partDatiFattureCollegate1"
                    If Not IsNothing(fbodyitem.DatiGenerali.DatiFattureCollegate) Then

                        If fbodyitem.DatiGenerali.DatiFattureCollegate.Count > 0 Then
                            t.Checked = True
                            t.ForeColor = Color.Black
                        End If
                    End If

                Case "PartDatiOrdineAcquisto1"
                    If Not IsNothing(fbodyitem.DatiGenerali.DatiOrdineAcquisto) Then

                        If fbodyitem.DatiGenerali.DatiOrdineAcquisto.Count > 0 Then
                            t.Checked = True
                            t.ForeColor = Color.Black
                        End If
                    End If

                Case "PartRitenuta1"
                    If Not IsNothing(fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiRitenuta) Then

                        If fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiRitenuta.Count > 0 Then
                            t.Checked = True
                            t.ForeColor = Color.Black
                        End If
                    End If

                Case "PartCausale1"
                    If Not IsNothing(fbodyitem.DatiGenerali.DatiGeneraliDocumento.Causale) Then

                        If fbodyitem.DatiGenerali.DatiGeneraliDocumento.Causale.Count > 0 Then
                            t.Checked = True
                            t.ForeColor = Color.Black
                        End If
                    End If

                Case "PartDatiDDT1"
                    If Not IsNothing(fbodyitem.DatiGenerali.DatiDDT) Then

                        If fbodyitem.DatiGenerali.DatiDDT.Count > 0 Then
                            t.Checked = True
                            t.ForeColor = Color.Black
                        End If
                    End If

                Case "PartBollo1"
                    If Not IsNothing(fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiBollo) Then
                        ' Here the test is a value rather than a count, so "SI" or "si" checks the
                        ' item and any other value leaves it unchecked.
                        If fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiBollo.BolloVirtuale = "SI" Then

                            t.Checked = True
                            t.ForeColor = Color.Black
                        End If
                    End If

                Case "PartVeicolo1"
                    If Not IsNothing(fbodyitem.DatiVeicoli) Then
                        ' The vehicle section needs only TotalePercorso to be set, not a non-empty
                        ' collection.
                        If Not IsNothing(fbodyitem.DatiVeicoli.TotalePercorso) Then

                            t.Checked = True
                            t.ForeColor = Color.Black
                        End If
                    End If

                Case "PartConvenzione1"
                    If Not IsNothing(fbodyitem.DatiGenerali.DatiConvenzione) Then
                        If fbodyitem.DatiGenerali.DatiConvenzione.Count > 0 Then

                            t.Checked = True
                            t.ForeColor = Color.Black
                        End If
                    End If

                Case "PartCassaPrevidenziale1"
                    If Not IsNothing(fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale) Then
                        If fbodyitem.DatiGenerali.DatiGeneraliDocumento.DatiCassaPrevidenziale.Count > 0 Then

                            t.Checked = True
                            t.ForeColor = Color.Black
                        End If
                    End If

                Case "PartAllegati1"
                    If Not IsNothing(fbodyitem.Allegati) Then
                        If fbodyitem.Allegati.Count > 0 Then

                            t.Checked = True
                            t.ForeColor = Color.Black
                        End If
                    End If

                Case "PartSconto1"
                    If Not IsNothing(fbodyitem.DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione) Then
                        If fbodyitem.DatiGenerali.DatiGeneraliDocumento.ScontoMaggiorazione.Count > 0 Then

                            t.Checked = True
                            t.ForeColor = Color.Black
                        End If
                    End If

            End Select
        End If
    End Sub

    Public Overloads Function getItemFromTag(tag As String) As ListViewItem

        For Each c As ListViewItem In Me.lstmoduli.Items

            ' Both sides are lowercased, so "PartBollo1" matches "partbollo1". Items with no Tag
            ' are skipped, and the first match in list order wins.
            If Not IsNothing(c.Tag) AndAlso c.Tag.ToString.ToLower = tag.ToLower Then
                Return c
            End If

        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' With no selection the result is False.
    ''' </summary>
    Public Overloads Function islastchecked() As Boolean

        Dim last As Boolean = False

        If lstmoduli.SelectedItems.Count > 0 Then

            ' An unchecked selected item returns True at once, without looking at the other items.
            If Not lstmoduli.SelectedItems(0).Checked Then
                Return True
            End If

            ' Each checked item overwrites last, so the result reflects only the final checked
            ' item in list order. For example, with A, B and C all checked and B selected, C sets
            ' last to False. If only A and B are checked, the result is True.
            For Each o As ListViewItem In lstmoduli.Items
                If o.Checked Then

                    If o.Tag = lstmoduli.SelectedItems(0).Tag Then
                        last = True
                    Else
                        last = False
                    End If

                End If
            Next
        End If

        Return last
    End Function

End Class
