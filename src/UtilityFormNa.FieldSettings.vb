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
                Private Sub LoadProfileFields(sender As System.Object, e As System.EventArgs) Handles SaveButton3.Click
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
                            ' selects the first pair of boxes. Rows numbered outside 1 to 5 are
                            ' ignored, and if two rows share a number the later one overwrites the
                            ' earlier.
                            If tab_conv.Rows(cont - 1)("COLONNATAB").ToString() = 1 Then


                                FieldNameBox1.Text = tab_conv.Rows(cont - 1)("NOMECAMPO").ToString().Trim()
                                ' The lookup key is kept in the Tag and then converted to an
                                ' integer to fetch the description shown as text.
                                HelpStructureBox1.Tag = tab_conv.Rows(cont - 1)("ABBREVIAZ").ToString().Trim()
                                tabest = New CLS_TAB_EST(CInt(HelpStructureBox1.Tag))
                                HelpStructureBox1.Text = tabest.DESCRIP.Trim()


                            End If

                            ' Columns 2 to 5 fill their own field-name and help-structure
                            ' boxes in the same way.
                            If tab_conv.Rows(cont - 1)("COLONNATAB").ToString() = 2 Then

                                FieldNameBox2.Text = tab_conv.Rows(cont - 1)("NOMECAMPO").ToString().Trim()
                                HelpStructureBox2.Tag = tab_conv.Rows(cont - 1)("ABBREVIAZ").ToString().Trim()
                                tabest = New CLS_TAB_EST(CInt(HelpStructureBox2.Tag))
                                HelpStructureBox2.Text = tabest.DESCRIP.Trim()

                            End If
                            If tab_conv.Rows(cont - 1)("COLONNATAB").ToString() = 3 Then

                                FieldNameBox3.Text = tab_conv.Rows(cont - 1)("NOMECAMPO").ToString().Trim()
                                HelpStructureBox3.Tag = tab_conv.Rows(cont - 1)("ABBREVIAZ").ToString().Trim()
                                tabest = New CLS_TAB_EST(CInt(HelpStructureBox3.Tag))
                                HelpStructureBox3.Text = tabest.DESCRIP.Trim()

                            End If
                            If tab_conv.Rows(cont - 1)("COLONNATAB").ToString() = 4 Then

                                FieldNameBox4.Text = tab_conv.Rows(cont - 1)("NOMECAMPO").ToString().Trim()
                                HelpStructureBox4.Tag = tab_conv.Rows(cont - 1)("ABBREVIAZ").ToString().Trim()
                                tabest = New CLS_TAB_EST(CInt(HelpStructureBox4.Tag))
                                HelpStructureBox4.Text = tabest.DESCRIP.Trim()

                            End If
                            If tab_conv.Rows(cont - 1)("COLONNATAB").ToString() = 5 Then

                                FieldNameBox5.Text = tab_conv.Rows(cont - 1)("NOMECAMPO").ToString().Trim()
                                HelpStructureBox5.Tag = tab_conv.Rows(cont - 1)("ABBREVIAZ").ToString().Trim()
                                tabest = New CLS_TAB_EST(CInt(HelpStructureBox5.Tag))
                                HelpStructureBox5.Text = tabest.DESCRIP.Trim()

                            End If

                    Next

            End Sub
                Private Sub SetNoteNotSpecified(sender As System.Object, e As System.EventArgs) Handles ToolButton.Click

                    NoteLabel.Text = "NO SPECIFICATO"

            End Sub
                Private Sub ClearNote(sender As System.Object, e As System.EventArgs) Handles HelpButton2.Click

                    NoteLabel.Text = String.Empty

            End Sub
                Private Sub OpenHelpFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton.Click
                ' This builds the startup path joined with the form's name plus ".chm".
                Dim config As String = String.Format("{0}\{1}.chm", ProgramInfo.GetStartupPath(), Me.Name)
                ' The relative "CHM\Minetra.chm" is what gets launched, and the path built above
                ' only goes as its argument string.
                System.Diagnostics.Process.Start("CHM\Minetra.chm", config)
            End Sub
End Class
