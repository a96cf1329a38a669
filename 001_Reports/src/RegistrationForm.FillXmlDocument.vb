' Builds a nested XML tree from the registration form's current values. FillXmlDocument receives
' an ElementBuilder for the parent node and appends one fixed hierarchy of child elements, with
' text taken from txtNouen and from the controls of _ledgerInputs. Each nested With block targets
' the element that AppendElement just returned, so the indentation mirrors the element nesting and
' the statement order is the output order. Some children are emitted only when HasNode finds a
' match in the owner document, and the two period cells are filled through AppendDateCell with
' fixed dates. Control values are read at the moment of the call, so the forms must be populated
' before it runs.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Partial Public Class RegistrationForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a single child to sekrep and builds all remaining content beneath it. Nothing is
    ''' returned, so callers see the result only through the document that sekrep belongs to.
    ''' </summary>
    Private Sub FillXmlDocument(ByVal sekrep As ElementBuilder)

        With sekrep.AppendElement("")
            .AddAttribute("", "")
            ' In a chained call, AddAttribute applies to the new child, not to the element of the
            ' enclosing With.
            .AppendElement("").AddAttribute("", "")

            With .AppendElement("")
                .AppendElement("").AddAttribute("", "")

                With .AppendElement("")
                    ' HasNode is handed the whole owner document rather than the current element,
                    ' so whether this optional child appears depends on what the document holds at
                    ' this point. Moving these checks relative to other appends can change the
                    ' output.
                    If HasNode(.OwnerDocument, "") Then
                        .AppendElement("").AddAttribute("", "")
                    End If
                    .AppendElement("").AddAttribute("", "")
                End With

                If HasNode(.OwnerDocument, "") Then
                    .AppendElement("").AddAttribute("", "")
                End If

                ' txtNouen is written with the flag False, unlike the ledger amounts further down,
                ' which pass True.
                .AppendElement("").AppendText(txtNouen.Text, False)

                If HasNode(.OwnerDocument, "") Then
                    .AppendElement("").AddAttribute("", "")
                End If
            End With

            ' This is the same kind of conditional child, here at the outer level, placed after
            ' the group closed just above.
            If HasNode(.OwnerDocument, "") Then
                .AppendElement("").AddAttribute("", "")
            End If

            With .AppendElement("")
                With .AppendElement("")

                    With .AppendElement("")
                        With .AppendElement("")
                            ' The period bounds are fixed to the whole of 2016 through
                            ' DateSerial(year, month, day) instead of coming from the form. .Self
                            ' passes the current element itself to AppendDateCell, and both cells
                            ' use the same three flags.
                            AppendDateCell(.Self, DateSerial(2016, 1, 1), False, True, True)
                        End With
                        With .AppendElement("")
                            AppendDateCell(.Self, DateSerial(2016, 12, 31), False, True, True)
                        End With
                    End With

                    With .AppendElement("")

                        With .AppendElement("")

                            ' Each entry becomes one child element holding the control's Text as
                            ' is. Formatting and any handling of empty values are left to
                            ' AppendText, since nothing is parsed or checked here.
                            .AppendElement("").AppendText(_ledgerInputs.Label01.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.Label02.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.Label03.Text, True)

                            ' The attribute and the text go on the same element here, because
                            ' AddAttribute and AppendText both act on the element opened by this
                            ' With.
                            With .AppendElement("")
                                .AddAttribute("", "")

                                .AppendText(_ledgerInputs.Label04.Text, True)
                            End With

                            With .AppendElement("")

                                .AppendElement("").AppendText(_ledgerInputs.Label05.Text, True)
                                .AppendElement("").AppendText(_ledgerInputs.Label06.Text, True)
                            End With

                            With .AppendElement("")
                                .AddAttribute("", "")

                                .AppendText(_ledgerInputs.Label07.Text, True)
                            End With
                        End With

                        With .AppendElement("")

                            .AppendElement("").AppendText(_ledgerInputs.Label08.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.Label09.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.Label10.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.Label11.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.Label12.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.Label13.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.Label14.Text, True)
                            ' The control names switch from Label to EntryLabel, but the pattern
                            ' is unchanged. Entries 08 through 25 are sibling children of one
                            ' parent, in numeric order.
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel15.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel16.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel17.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel18.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel19.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel20.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel21.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel22.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel23.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel24.Text, True)
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel25.Text, True)

                            With .AppendElement("")

                                ' Each wrapper pairs a caption control, passed with False, with
                                ' its matching amount, passed with True. lblKeihi19 to lblKeihi22
                                ' pair with EntryLabel26 to EntryLabel29.
                                .AppendElement("").AppendText(_ledgerInputs.lblKeihi19.Text, False)
                                .AppendElement("").AppendText(_ledgerInputs.EntryLabel26.Text, True)
                            End With

                            With .AppendElement("")

                                .AppendElement("").AppendText(_ledgerInputs.lblKeihi20.Text, False)
                                .AppendElement("").AppendText(_ledgerInputs.EntryLabel27.Text, True)
                            End With

                            With .AppendElement("")

                                .AppendElement("").AppendText(_ledgerInputs.lblKeihi21.Text, False)
                                .AppendElement("").AppendText(_ledgerInputs.EntryLabel28.Text, True)
                            End With

                            With .AppendElement("")

                                .AppendElement("").AppendText(_ledgerInputs.lblKeihi22.Text, False)
                                .AppendElement("").AppendText(_ledgerInputs.EntryLabel29.Text, True)
                            End With


                            ' This element is written at the level of the list above, after the
                            ' four pairs rather than inside the last one.
                            .AppendElement("").AppendText(_ledgerInputs.EntryLabel30.Text, True)

                            With .AppendElement("")
                                .AddAttribute("", "")

                                .AppendText(_ledgerInputs.EntryLabel31.Text, True)
                            End With

                            With .AppendElement("")

                                .AppendElement("").AppendText(_ledgerInputs.EntryLabel32.Text, True)
                                .AppendElement("").AppendText(_ledgerInputs.EntryLabel33.Text, True)
                            End With
                        End With


                        ' This and the following elements are siblings of the group closed just
                        ' above, one level up from its entries.
                        .AppendElement("").AppendText(_ledgerInputs.EntryLabel34.Text, True)

                        With .AppendElement("")
                            .AddAttribute("", "")

                            .AppendText(_ledgerInputs.EntryLabel35.Text, True)
                        End With

                        With .AppendElement("")
                            .AddAttribute("", "")

                            .AppendText(_ledgerInputs.EntryLabel36.Text, True)
                        End With

                        ' This group holds two sub-blocks, each with its own entries,
                        ' caption-and-value pairs and an attributed element.
                        With .AppendElement("")


                            With .AppendElement("")

                                .AppendElement("").AppendText(_ledgerInputs.EntryLabel37.Text, True)

                                With .AppendElement("")
                                    ' Kamoku05 and Kamoku06 pair with EntryLabel38 and
                                    ' EntryLabel39 in the same caption-and-value shape, with the
                                    ' flag False for the caption and True for the value.
                                    .AppendElement("").AppendText(_ledgerInputs.Kamoku05.Text, False)
                                    .AppendElement("").AppendText(_ledgerInputs.EntryLabel38.Text, True)
                                End With

                                With .AppendElement("")
                                    .AppendElement("").AppendText(_ledgerInputs.Kamoku06.Text, False)
                                    .AppendElement("").AppendText(_ledgerInputs.EntryLabel39.Text, True)
                                End With

                                With .AppendElement("")
                                    .AddAttribute("", "")

                                    .AppendText(_ledgerInputs.EntryLabel40.Text, True)
                                End With
                            End With


                            With .AppendElement("")

                                .AppendElement("").AppendText(_ledgerInputs.EntryLabel41.Text, True)
                                .AppendElement("").AppendText(_ledgerInputs.EntryLabel42.Text, True)

                                With .AppendElement("")


                                    ' Kamoku07 and Kamoku08 pair with EntryLabel43 and
                                    ' EntryLabel44 in the same way.
                                    .AppendElement("").AppendText(_ledgerInputs.Kamoku07.Text, False)
                                    .AppendElement("").AppendText(_ledgerInputs.EntryLabel43.Text, True)
                                End With

                                With .AppendElement("")

                                    .AppendElement("").AppendText(_ledgerInputs.Kamoku08.Text, False)
                                    .AppendElement("").AppendText(_ledgerInputs.EntryLabel44.Text, True)
                                End With

                                With .AppendElement("")
                                    .AddAttribute("", "")

                                    .AppendText(_ledgerInputs.EntryLabel45.Text, True)
                                End With
                            End With
                        End With

                        ' The remaining elements return to the level of the block that follows the
                        ' date cells, after the two sub-blocks.
                        With .AppendElement("")
                            .AddAttribute("", "")

                            .AppendText(_ledgerInputs.EntryLabel46.Text, True)
                        End With

                        .AppendElement("").AppendText(_ledgerInputs.EntryLabel47.Text, True)

                        With .AppendElement("")
                            .AddAttribute("", "")

                            .AppendText(_ledgerInputs.EntryLabel48.Text, True)
                        End With

                        ' The last entry comes from EntryTextBox49 rather than an EntryLabel
                        ' control, but it is written the same way, with the flag True.
                        .AppendElement("").AppendText(_ledgerInputs.EntryTextBox49.Text, True)

                    End With
                End With
            End With

        End With

    End Sub

End Class
