Imports Oracle.ManagedDataAccess.Client
Imports System.Data
Imports LORVAVEX.MINETRA.CoreFoundation.eBook

Partial Public NotInheritable Class UtilityFormNa
                Inherits System.Windows.Forms.Form

                ''' <summary>
                ''' Fills five field-name boxes and their lookup descriptions from the column
                ''' settings of the import profile whose id is held in InputBox.Tag. Each profile
                ''' row is routed by its COLONNATAB number (1 to 5) to a fixed pair of boxes. The
                ''' remaining handlers set or clear NoteLabel and launch a help file.
                ''' </summary>
                Private Sub LoadEstimateRows(sender As System.Object, e As System.EventArgs) Handles SaveButton3.Click
                Dim tab_conv As DataTable
                Dim cont As Integer
                Dim numbcampi As Integer
                Dim tabest As CLS_TAB_EST


                        ' A blank input box leaves every box holding whatever it showed before.
                        If InputBox.Text.Trim.Length = 0 Then
                            Exit Sub
                        End If
                        tab_conv = CLS_CONFIGIMPORTEXCEL.getConfigTable2(CInt(InputBox.Tag))

                        numbcampi = tab_conv.Rows.Count


                        ' The loop runs from 1 to the row count and reads row cont - 1, so a
                        ' profile with no rows changes nothing.
                        For cont = 1 To numbcampi

                            ' The string is compared numerically with the integer, so "1" or "01"
                            ' selects the phone/zip pair. Rows numbered outside 1 to 5 are
                            ' ignored, and if two rows share a number the later one overwrites the
                            ' earlier.
                            If tab_conv.Rows(cont - 1)("COLONNATAB").ToString() = 1 Then


                                PhoneBox.Text = tab_conv.Rows(cont - 1)("NOMECAMPO").ToString().Trim()
                                ' The lookup key is kept in the Tag and then converted to an
                                ' integer to fetch the description shown as text.
                                ZipBox.Tag = tab_conv.Rows(cont - 1)("ABBREVIAZ").ToString().Trim()
                                tabest = New CLS_TAB_EST(CInt(ZipBox.Tag))
                                ZipBox.Text = tabest.DESCRIP.Trim()


                            End If

                            ' Column 2 fills street/city, column 3 fills first name/comment,
                            ' column 4 fills reference/password, and column 5 fills
                            ' discount/quantity, all in the same way.
                            If tab_conv.Rows(cont - 1)("COLONNATAB").ToString() = 2 Then

                                StreetBox.Text = tab_conv.Rows(cont - 1)("NOMECAMPO").ToString().Trim()
                                CityBox.Tag = tab_conv.Rows(cont - 1)("ABBREVIAZ").ToString().Trim()
                                tabest = New CLS_TAB_EST(CInt(CityBox.Tag))
                                CityBox.Text = tabest.DESCRIP.Trim()

                            End If
                            If tab_conv.Rows(cont - 1)("COLONNATAB").ToString() = 3 Then

                                FirstNameBox.Text = tab_conv.Rows(cont - 1)("NOMECAMPO").ToString().Trim()
                                CommentBox.Tag = tab_conv.Rows(cont - 1)("ABBREVIAZ").ToString().Trim()
                                tabest = New CLS_TAB_EST(CInt(CommentBox.Tag))
                                CommentBox.Text = tabest.DESCRIP.Trim()

                            End If
                            If tab_conv.Rows(cont - 1)("COLONNATAB").ToString() = 4 Then

                                ReferenceBox.Text = tab_conv.Rows(cont - 1)("NOMECAMPO").ToString().Trim()
                                PasswordBox.Tag = tab_conv.Rows(cont - 1)("ABBREVIAZ").ToString().Trim()
                                tabest = New CLS_TAB_EST(CInt(PasswordBox.Tag))
                                PasswordBox.Text = tabest.DESCRIP.Trim()

                            End If
                            If tab_conv.Rows(cont - 1)("COLONNATAB").ToString() = 5 Then

                                DiscountBox.Text = tab_conv.Rows(cont - 1)("NOMECAMPO").ToString().Trim()
                                QuantityBox.Tag = tab_conv.Rows(cont - 1)("ABBREVIAZ").ToString().Trim()
                                tabest = New CLS_TAB_EST(CInt(QuantityBox.Tag))
                                QuantityBox.Text = tabest.DESCRIP.Trim()

                            End If

                    Next

            End Sub
                Private Sub SetStatusReady(sender As System.Object, e As System.EventArgs) Handles ToolButton.Click

                    NoteLabel.Text = "NO SPECIFICATO"

            End Sub
                Private Sub ClearStatusText(sender As System.Object, e As System.EventArgs) Handles HelpButton2.Click

                    NoteLabel.Text = String.Empty

            End Sub
                Private Sub OpenContactMail(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton.Click
                ' This builds the startup path joined with the form's name plus ".chm".
                Dim config As String = String.Format("{0}\{1}.chm", ProgramInfo.GetStartupPath(), Me.Name)
                ' The relative "CHM\Minetra.chm" is what gets launched, and the path built above
                ' only goes as its argument string.
                System.Diagnostics.Process.Start("CHM\Minetra.chm", config)
            End Sub
End Class
