' Sets up an import screen whose five key-value boxes are driven by an import configuration.
' LoadBlockConfig reads the configuration rows and, for each iCodeWork from 1 to 5, puts a caption
' on a label and the database field name in the matching text box's Tag. Boxes with no caption are
' hidden. The lookup handlers (F4 or click) fill a box from a help row. ValidateInputs later
' relies on those captions and Tags to check each visible, enabled box against the database, so
' LoadBlockConfig must run before validation, or the Tags will still name the previous block's
' fields.
Imports LORVAVEX.MINETRA.CoreFoundation.eBook
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer

Imports LORVAVEX.EVRERA.DataAccess
Imports LORVAVEX.EVRERA.[GLOBAL]

Partial Public NotInheritable Class UtilityFormOa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets all five caption/value pairs, then fills them from the configuration chosen by
    ''' idConfiguracion. tabId feeds the CLS_BLOQUE instance and is the help structure that the
    ''' boxes' lookups list.
    ''' </summary>
    Private Sub LoadBlockConfig(ByVal tabId As Integer, ByVal idConfiguracion As Integer)

        Dim objConfig As New LORVAVEX.MINETRA.CoreFoundation.eBook.CLS_BLOQUE(tabId)
        Dim dtCamposConfiguracion As New DataTable

        'Set the texts and tags to default values
        Me.HeaderLabel.Text = String.Empty 'Titulo1
        ' Tag is cleared along with Text because ValidateInputs passes Tag as the field name to
        ' look up, so a value left over from an earlier configuration would be checked against the
        ' wrong field.
        Me.EighthTextBox.Tag = String.Empty
        Me.EighthTextBox.Text = String.Empty 'Valor1
        Me.EleventhLabel.Text = String.Empty 'Titulo2
        Me.SeventhTextBox.Tag = String.Empty
        Me.SeventhTextBox.Text = String.Empty 'Valor2
        Me.TenthLabel.Text = String.Empty 'Titulo3
        Me.SixthTextBox.Tag = String.Empty
        Me.SixthTextBox.Text = String.Empty 'Valor3
        Me.NinthLabel.Text = String.Empty 'Titulo4
        Me.FifthTextBox.Tag = String.Empty
        Me.FifthTextBox.Text = String.Empty 'Valor4
        Me.EighthLabel.Text = String.Empty 'Titulo5
        Me.FourthTextBox.Tag = String.Empty
        Me.FourthTextBox.Text = String.Empty 'Valor5
        For Each box As Object In {Me.EighthTextBox, Me.SeventhTextBox, Me.SixthTextBox, Me.FifthTextBox, Me.FourthTextBox}
            box.tabId = tabId
            box.Visible = True
        Next
        Me.FirstGroup.Visible = True

        If objConfig Is Nothing Then
            Exit Sub
        End If

        ' Each configuration row is read for three columns: iCodeWork picks the slot, Titulo is
        ' the caption and Campo is the field name.
        dtCamposConfiguracion = LORVAVEX.MINETRA.CoreFoundation.eBook.CLS_CONFIGIMPORTEXCEL.getConfigTable2(idConfiguracion)

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The loop runs from 1 to n and indexes with i - 1. For an empty table n is 0, so
            ' nothing runs: every caption stays empty and all boxes and the group end up hidden.
            Dim n As Integer = dtCamposConfiguracion.Rows.Count
            For i As Integer = 1 To n
                ' Codes map to slots in order: 1 goes to the header label and eighth box, and 5
                ' goes to the eighth label and fourth box. A later row with the same code
                ' overwrites an earlier one. Codes outside 1 to 5 are ignored.
                If dtCamposConfiguracion.Rows(i - 1)("iCodeWork") = 1 Then
                    Me.HeaderLabel.Text = dtCamposConfiguracion.Rows(i - 1)("Titulo")
                    'IdTable
                    Me.EighthTextBox.Tag = dtCamposConfiguracion.Rows(i - 1)("Campo")
                End If
                If dtCamposConfiguracion.Rows(i - 1)("iCodeWork") = 2 Then
                    Me.EleventhLabel.Text = dtCamposConfiguracion.Rows(i - 1)("Titulo")
                    'IdTable
                    Me.SeventhTextBox.Tag = dtCamposConfiguracion.Rows(i - 1)("Campo")
                End If
                If dtCamposConfiguracion.Rows(i - 1)("iCodeWork") = 3 Then
                    Me.TenthLabel.Text = dtCamposConfiguracion.Rows(i - 1)("Titulo")
                    'IdTable
                    Me.SixthTextBox.Tag = dtCamposConfiguracion.Rows(i - 1)("Campo")
                End If
                If dtCamposConfiguracion.Rows(i - 1)("iCodeWork") = 4 Then
                    Me.NinthLabel.Text = dtCamposConfiguracion.Rows(i - 1)("Titulo")
                    'IdTable
                    Me.FifthTextBox.Tag = dtCamposConfiguracion.Rows(i - 1)("Campo")
                End If
                If dtCamposConfiguracion.Rows(i - 1)("iCodeWork") = 5 Then
                    Me.EighthLabel.Text = dtCamposConfiguracion.Rows(i - 1)("Titulo")
                    'IdTable
                    Me.FourthTextBox.Tag = dtCamposConfiguracion.Rows(i - 1)("Campo")
                End If
            Next

            ' A slot counts as configured only if its caption is non-empty. For example, if only
            ' codes 1 and 3 are present, the seventh, fifth and fourth boxes are hidden and the
            ' group stays visible.
            If Me.HeaderLabel.Text.Length = 0 Then
                Me.EighthTextBox.Visible = False
            End If
            If Me.EleventhLabel.Text.Length = 0 Then
                Me.SeventhTextBox.Visible = False
            End If
            If Me.TenthLabel.Text.Length = 0 Then
                Me.SixthTextBox.Visible = False
            End If
            If Me.NinthLabel.Text.Length = 0 Then
                Me.FifthTextBox.Visible = False
            End If
            If Me.EighthLabel.Text.Length = 0 Then
                Me.FourthTextBox.Visible = False
            End If
            ' The whole group is hidden only when all five captions are empty.
            If (Me.HeaderLabel.Text.Length = 0) And (Me.EleventhLabel.Text.Length = 0) And _
                (Me.TenthLabel.Text.Length = 0) And (Me.NinthLabel.Text.Length = 0) And _
                (Me.EighthLabel.Text.Length = 0) Then
                Me.FirstGroup.Visible = False
            End If

        Catch ex As Exception
            ' Any failure is reported in a message box, and the Finally block always restores the
            ' cursor.
            MessageBox.Show("fillDtFieldsConfiguration: " & ex.Message, "Mensaje eBook")
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Fills the sender control from a help lookup. The sender is late-bound, so it must expose
    ''' tabId, Text and Tag. CLS_TAB_EST is built from its tabId, and CAMPO1 names the column to
    ''' read from the returned row. If showSimpleHelp returns Nothing, the control is left
    ''' unchanged.
    ''' </summary>
    Private Sub ApplyRowValues(ByVal ob As Object, ByVal accionProp As Boolean)
        'las tablas TAB_EST guardan el nombre del campo
        'como CAMPO1, TITULO1, VALOR1, etc en mayuscula
        Dim filaI As DataRow
        Dim objConfig As LORVAVEX.MINETRA.CoreFoundation.eBook.CLS_TAB_EST
        Dim key As String = String.Empty
        Try
            objConfig = New CLS_TAB_EST(CInt(ob.tabId))
            filaI = objConfig.showSimpleHelp()
            If Not filaI Is Nothing Then
                key = objConfig.CAMPO1
                Dim t As Type
                t = filaI.Item(key).GetType()

                ' Text-like values (String or DateTime) go into the visible Text, trimmed. Any
                ' other type is stored in Tag instead, so the displayed text is not changed.
                If t.Equals(Type.GetType("System.String")) Or t.Equals(Type.GetType("System.DateTime")) Then
                    ob.Text = filaI(key).ToString().Trim
                    Dim idCampo As String = CType(filaI("idEstructura"), String)
                    Dim valor As String = CType(ob.Text, String)
                Else
                    ob.Tag = filaI.Item(key)
                End If
            End If
        Catch ex As Exception
            ' Errors are shown as a warning, with the stack trace, rather than being rethrown.
            MessageBox.Show("Error en showSimpleHelp: " & ex.Message & vbCrLf & _
                            ex.StackTrace, "Mensaje eBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the built query on the system connection. The result depends only on the rows that come
    ''' back.
    ''' </summary>
    Private Function BuildLookupValue(ByVal obCampos As String) As String
        Dim sqlData As New LORVAVEX.EVRERA.DataAccess.CLS_DATA(CONFIG.SystemConnectionString)
        Dim myDataSet As New DataSet("SearchObraID")
        Dim campos As String
        Dim strId As String = String.Empty
        Dim erow As DataRow

        campos = "SELECT ObraID FROM " & obCampos
        campos &= ""

        sqlData.SetDataAdapter_(campos)

        sqlData.DataAdapter.Fill(myDataSet, "SearchObraID")

        ' Each row overwrites strId, so only the last row's value is returned. When there are no
        ' rows, the empty string is returned.
        For Each erow In myDataSet.Tables("SearchObraID").Rows
            strId = erow.Item(0)
        Next

        Return strId

    End Function

    ''' <summary>
    ''' F4 opens the same lookup as a click, so the keyboard and the mouse give the same result.
    ''' </summary>
    Private Sub HandleF4Lookup(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles EighthTextBox.KeyDown, SeventhTextBox.KeyDown, SixthTextBox.KeyDown, FifthTextBox.KeyDown, FourthTextBox.KeyDown
        If e.KeyCode = Keys.F4 Then
            ApplyRowValues(sender, True)
        End If
    End Sub

    Private Sub OnLookupClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles EighthTextBox.DoubleClick, SeventhTextBox.DoubleClick, SixthTextBox.DoubleClick, FifthTextBox.DoubleClick, FourthTextBox.DoubleClick
        ApplyRowValues(sender, True)
    End Sub

    ''' <summary>
    ''' Sets the secondary label to "S"; ClearHint below empties it again.
    ''' </summary>
    Private Sub ShowHint(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.SecondLabel2.Text = "S"
    End Sub

    Private Sub ClearHint(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.SecondLabel2.Text = String.Empty
    End Sub

    Private Sub FilterDigitInput(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        End If

        If e.KeyChar = ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Checks the five key boxes in slot order: eighth, seventh, sixth, fifth, fourth. It stops at
    ''' the first failure, moves focus to that box and returns False. Boxes that are hidden or
    ''' disabled are skipped entirely.
    ''' </summary>
    Private Function ValidateInputs() As Boolean
        Dim dt As DataTable
        Try
            Me.Cursor = Cursors.WaitCursor

            If (Me.EighthTextBox.Visible = True And Me.EighthTextBox.Enabled) Then
                If Me.EighthTextBox.Text.Trim.Length = 0 Then
                    MessageBox.Show("El campo " & Me.HeaderLabel.Text & " es requerido.", "Mensaje de LORMERA")
                    Me.EighthTextBox.Focus()
                    Return False
                Else
                    ' The Tag set by LoadBlockConfig supplies the field name, and the trimmed text
                    ' supplies the value. A result with no rows means the entered value does not
                    ' exist for that field.
                    dt = LORVAVEX.MINETRA.CoreFoundation.eBook.CLS_CONFIGIMPORTEXCEL.getRecordByKey(Me.EighthTextBox.Tag, Me.EighthTextBox.Text.Trim)
                    If (dt Is Nothing) OrElse (dt.Rows.Count = 0) Then
                        MessageBox.Show("El valor no existe en el campo " & Me.HeaderLabel.Text & ".", "Mensaje de LORMERA")
                        Me.EighthTextBox.Focus()
                        Return False
                    End If
                End If
            End If

            If (Me.SeventhTextBox.Visible = True And Me.SeventhTextBox.Enabled) Then
                If Me.SeventhTextBox.Text.Trim.Length = 0 Then
                    MessageBox.Show("El campo " & Me.EleventhLabel.Text & " es requerido.", "Mensaje de LORMERA")
                    Me.SeventhTextBox.Focus()
                    Return False
                Else
                    dt = LORVAVEX.MINETRA.CoreFoundation.eBook.CLS_CONFIGIMPORTEXCEL.getRecordByKey(Me.SeventhTextBox.Tag, Me.SeventhTextBox.Text.Trim)
                    If (dt Is Nothing) OrElse (dt.Rows.Count = 0) Then
                        MessageBox.Show("El valor no existe en el campo " & Me.EleventhLabel.Text & ".", "Mensaje de LORMERA")
                        Me.SeventhTextBox.Focus()
                        Return False
                    End If
                End If
            End If

            If (Me.SixthTextBox.Visible = True And Me.SixthTextBox.Enabled) Then
                If Me.SixthTextBox.Text.Trim.Length = 0 Then
                    MessageBox.Show("El campo " & Me.TenthLabel.Text & " es requerido.", "Mensaje de LORMERA")
                    Me.SixthTextBox.Focus()
                    Return False
                Else
                    dt = LORVAVEX.MINETRA.CoreFoundation.eBook.CLS_CONFIGIMPORTEXCEL.getRecordByKey(Me.SixthTextBox.Tag, Me.SixthTextBox.Text.Trim)
                    If (dt Is Nothing) OrElse (dt.Rows.Count = 0) Then
                        MessageBox.Show("El valor no existe en el campo " & Me.TenthLabel.Text & ".", "Mensaje de LORMERA")
                        Me.SixthTextBox.Focus()
                        Return False
                    End If
                End If
            End If

            If (Me.FifthTextBox.Visible = True And Me.FifthTextBox.Enabled) Then
                If Me.FifthTextBox.Text.Trim.Length = 0 Then
                    MessageBox.Show("El campo " & Me.NinthLabel.Text & " es requerido.", "Mensaje de LORMERA")
                    Me.FifthTextBox.Focus()
                    Return False
                Else
                    dt = LORVAVEX.MINETRA.CoreFoundation.eBook.CLS_CONFIGIMPORTEXCEL.getRecordByKey(Me.FifthTextBox.Tag, Me.FifthTextBox.Text.Trim)
                    If (dt Is Nothing) OrElse (dt.Rows.Count = 0) Then
                        MessageBox.Show("El valor no existe en el campo " & Me.NinthLabel.Text & ".", "Mensaje de LORMERA")
                        Me.FifthTextBox.Focus()
                        Return False
                    End If
                End If
            End If


            If (Me.FourthTextBox.Visible = True And Me.FourthTextBox.Enabled) Then
                If Me.FourthTextBox.Text.Trim.Length = 0 Then
                    MessageBox.Show("El campo " & Me.EighthLabel.Text & " es requerido.", "Mensaje de LORMERA")
                    Me.FourthTextBox.Focus()
                    Return False
                Else
                    dt = LORVAVEX.MINETRA.CoreFoundation.eBook.CLS_CONFIGIMPORTEXCEL.getRecordByKey(Me.FourthTextBox.Tag, Me.FourthTextBox.Text.Trim)
                    If (dt Is Nothing) OrElse (dt.Rows.Count = 0) Then
                        MessageBox.Show("El valor no existe en el campo " & Me.EighthLabel.Text & ".", "Mensaje de LORMERA")
                        Me.FourthTextBox.Focus()
                        Return False
                    End If
                End If
            End If

            ' The work id is required whatever option is chosen, but no focus change follows this
            ' message.
            If Me.FirstTextBox.Text.Trim.Length = 0 Then
                MessageBox.Show("El valor del Id. obra no es válido", "Mensaje de LORMERA")
                Return False
            End If

            ' The uniqueness check runs only when the first option is checked. A GetId result
            ' above 0 means the id is already in Book, so the new-work import is refused.
            If Me.FirstOption.Checked = True Then
                If (New CLS_Book()).GetId(Me.FirstTextBox.Text.Trim) > 0 Then
                    MessageBox.Show("El id. de obra ya existe en la tabla Book!", "Mensaje de LORMERA")
                    Return False
                End If
            End If


            Return True
        Catch ex As Exception
            ' Any exception counts as a failed validation, so callers see False rather than an
            ' error.
            MessageBox.Show("Error en validaConfiguracion: " & ex.Message)
            Return False
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Sender is late-bound, so any control with a Text property can share this handler.
    ''' </summary>
    Private Sub ClearTextValue(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.Text = String.Empty
    End Sub

    Private Sub FilterCodeInput(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        If Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        End If

        If e.KeyChar = ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Forces the value to exactly four characters. For example, "ABCDEF" becomes "ABCD", "AB"
    ''' becomes "AB" followed by two spaces, and an empty string becomes four spaces.
    ''' </summary>
    Private Function FixToFourChars(ByVal campo As String) As String
        Dim max As Int32 = 4
        If campo.Length > max Then
            FixToFourChars = campo.Substring(0, max)
        ElseIf campo.Length < max Then
            FixToFourChars = campo.PadRight(max)
        Else
            FixToFourChars = campo
        End If
    End Function

    ''' <summary>
    ''' Checks the third box for a work id. A blank id (after trimming) is rejected with focus
    ''' returned. Otherwise IsNumericValue decides whether anything more is reported, and IsValidId
    ''' chooses between the two messages.
    ''' </summary>
    Private Sub CheckCodeExists(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.ThirdTextBox.Text.Trim.Length = 0 Then
            MessageBox.Show("Id. de la Obra (requerido)")
            Me.ThirdTextBox.Focus()
            Exit Sub
        End If

        Dim x As Long
        If ImportHelpers.IsNumericValue(Me.ThirdTextBox, x) Then
            If Not ImportHelpers.IsValidId(Me.ThirdTextBox.Text.Trim) Then
                MessageBox.Show("Id. de la Obra (requerido)")
            Else
                MessageBox.Show("El número de obra ya existe.", "Mensaje de LORMERA")
                ' Validate_ is called only after the user has been told the number exists.
                ImportHelpers.Validate_(Me.ThirdTextBox.Text.Trim)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The OK button is enabled only when the third box holds non-blank text. Because of the Trim,
    ''' whitespace alone counts as empty.
    ''' </summary>
    Private Sub UpdateSearchButtonState(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThirdTextBox.TextChanged
        If Me.ThirdTextBox.Text.Trim.Length = 0 Then
            Me.OkButton.Enabled = False
        Else
            Me.OkButton.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Puts the default styles back on both grids, with a wait cursor shown while this runs.
    ''' </summary>
    Private Sub RefreshDataGrid(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        ImportHelpers.RetrieveDefaultStyle(Me.MainGrid, Me.SecondaryGrid)
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub OpenHelpFile(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The help address is built from the WebHelp pattern, with the resource string as argument
        ' {0} and this form's Name as argument {1}.
        Dim p As String = String.Format(LormeRaPropertiesStrings.WebHelp, ProgramInfo.GetStringResource(), Me.Name)
        ' The address is passed as an argument to the configured browser executable.
        System.Diagnostics.Process.Start(LormeRaPropertiesStrings.WebBrowser, p)
    End Sub

End Class
