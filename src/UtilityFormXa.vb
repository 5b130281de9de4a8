Imports System.Data.SqlClient
Imports LORVAVEX
Imports LORVAVEX.PROCNASA
Imports LORVAVEX.PROCNASA.DataAccess
Imports LORVAVEX.PROCNASA.[GLOBAL]
Imports LORVAVEX.MINETRA.CoreFoundation.eBook
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects

''' <summary>
''' Drives a two-step transfer of field values from one block to another. The first panel takes a
''' source block, loads its header records into BookGrid through LoadGrid, and records two text-type
''' template fields picked through F4 or double-click lookups. FieldValidation, which ends in a
''' count check against the database, must pass before the second panel opens. The second panel
''' repeats the same picks for the destination block. Transferir then requires FieldValidationII to
''' find matching field codes on both sides and runs TransferirBloque, which issues one command
''' built from the ids and header tables of both blocks. Selection state lives in each box's Text
''' and Tag and in the four field-code strings below.
''' </summary>
Public NotInheritable Class UtilityFormXa
    Inherits System.Windows.Forms.Form

    Private _hitTestInfo As System.Windows.Forms.DataGrid.HitTestInfo
    ''' <summary>
    ''' Header table of the source block, set only by LookupBook. LookupSearchBook never changes it,
    ''' so it always names the source side, for both the count check and the transfer command.
    ''' </summary>
    Private _headerTableName As String = String.Empty
    Private _dataSet As DataSet
    Private _columnIndexes As Integer()
    Private _gridColumns As DataGridTextBoxColumn()
    Private _firstActivation As Boolean = True
    Private _pendingChanges As Boolean = True
    Private _fieldNames As String()
    ''' <summary>
    ''' The four strings hold the "Campo" code of each picked field: source template field, source
    ''' field, destination template field and destination field. FieldValidationII compares source
    ''' against destination, so a block whose field was picked before a later failed lookup keeps
    ''' the older code.
    ''' </summary>
    Private _sourceTemplateField As String
    Private _sourceField As String
    Private _targetTemplateField As String
    Private _targetField As String

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Both panels are docked Fill at the same spot, so whichever is in front is the visible step;
    ''' the search step stays disabled until GoToSearchPanel opens it.
    ''' </summary>
    Private Sub UtilityFormXa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MainPanel.Enabled = True
        Me.MainPanel.BringToFront()
        Me.SearchPanel.Enabled = False
    End Sub

    Private Sub LoadButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoadButton.Click
        GoToSearchPanel()
    End Sub

    ''' <summary>
    ''' Emptying the block box clears and disables both field boxes, so no field choice can remain
    ''' shown without a block. Their Tag values are not cleared here.
    ''' </summary>
    Private Sub BookCodeBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BookCodeBox.TextChanged
        If BookCodeBox.Text.Trim.Length = 0 Then
            TemplateNameBox.Text = String.Empty
            TemplateNameBox.Enabled = False
            TemplateCodeBox.Text = String.Empty
            TemplateCodeBox.Enabled = False
        Else
            TemplateNameBox.Enabled = True
            TemplateCodeBox.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The boxes are ReadOnly in the designer, so F4 or a double-click lookup is the only way to
    ''' fill them.
    ''' </summary>
    Private Sub BookCodeBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BookCodeBox.KeyDown
        If e.KeyCode = Keys.F4 Then LookupBook()
    End Sub

    ''' <summary>
    ''' Fills the source block from the lookup list; a Nothing row leaves every box unchanged.
    ''' Setting Text before Tag fires BookCodeBox_TextChanged, which re-enables the field boxes. Tag
    ''' then holds IDBLOQUE, which the field lookups and LoadGrid use to build CLS_BLOQUE. The field
    ''' boxes are cleared because their earlier picks belonged to the previous block. The Finally
    ''' resets the cursor on every path.
    ''' </summary>
    Private Sub LookupBook()

        Try
            Dim row As DataRow  'Resultados en control
            Dim bookInfo As CLS_BookInfo  'Resultados en control

            'Nombre Campo Codigo,Nombre Campo Descripcion, Tabla, Condición, Titulo
            row = PROCNASA.Funciones.ayudaF4x_(CLS_BLOQUE.GetAllDescBloques, BookCodeBox.Text, "DescBloque", "Bloque", "Consulta", "IDBLOQUE", "Listado de Bloques", String.Empty, String.Empty, String.Empty, String.Empty)
            If Not row Is Nothing Then
                Me.Cursor = Cursors.WaitCursor
                BookCodeBox.Text = row.Item("Codigo").ToString.Trim
                BookCodeBox.Tag = row.Item("IDBLOQUE").ToString.Trim

                bookInfo = New BusinessLayer.CLS_Book().GetBook(BookCodeBox.Tag)

                'Carga Grid.
                Me._headerTableName = (bookInfo.HeaderTableName)
                Me.LoadGrid(BookCodeBox.Tag, Me.BookGrid)

                TemplateCodeBox.Text = String.Empty
                TemplateCodeBox.Tag = String.Empty

                TemplateNameBox.Text = String.Empty
                TemplateNameBox.Tag = String.Empty
                TemplateCodeBox.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds one SELECT with a column per template field of the block, aliased by CODIGO and
    ''' computed by its DESCSQLCAMPO expression. For fields A with expression X and B with Y on
    ''' table T the text is "select A=(X ) ,B=(Y )  from T"; the comma goes only between columns
    ''' because i is compared with the row count. The grid is rebound only after a successful fill.
    ''' </summary>
    Private Sub LoadGrid(ByVal blockId As String, ByVal grid As DataGrid)

        Dim sql As String
        Dim fields As New System.Data.DataTable()
        Dim results As New System.Data.DataTable()
        Dim bloque As CLS_BLOQUE = New CLS_BLOQUE(blockId)
        Dim headerTable As String = bloque.TAB_ENC

        fields = bloque.GetAllTemplateFields

        sql = "select "
        For i As Integer = 1 To fields.Rows.Count
            sql &= fields.Rows(i - 1).Item("CODIGO") & "=(" & fields.Rows(i - 1).Item("DESCSQLCAMPO") & " ) "
            If (i <> fields.Rows.Count) Then
                sql &= ","
            End If
        Next
        sql &= " from " & headerTable & ""

        Dim data As New CLS_DATA(CONFIG.SystemConnectionString)
        data.SetDataAdapter_(sql)
        results = New DataTable("SQLResults")
        Try
            Me.Cursor = Cursors.WaitCursor
            data.DataAdapter.Fill(results)
        Catch ex As Exception
            MessageBox.Show("Fallo en el proceso de actualizacion. Descripción " & ex.Message, "Error")
            Exit Sub
        Finally
            Me.Cursor = Cursors.Default
        End Try
        grid.DataSource = results
        ' Lets the newly bound grid paint before control goes back to the caller.
        Application.DoEvents()
    End Sub

    Private Sub UtilityFormXa_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        If _firstActivation Then : Me._firstActivation = False
        End If

    End Sub

    Private Sub TemplateCodeBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TemplateCodeBox.KeyDown
        If e.KeyCode = Keys.F4 Then LookupTemplateField()

    End Sub

    ''' <summary>
    ''' Picks the first source field from every template field of the source block, so
    ''' BookCodeBox.Tag must already be set by LookupBook. Only text-type fields (TipoCampo equal to
    ''' nuTXT) are accepted; any other type shows a message and stores nothing. On success the
    ''' description is shown, the field id kept in Tag and the field code in _sourceTemplateField.
    ''' </summary>
    Private Sub LookupTemplateField()
        Dim row As DataRow  'Resultados en control
        Dim bloque As CLS_BLOQUE

        bloque = New CLS_BLOQUE(BookCodeBox.Tag)
        'Nombre Campo Codigo,Nombre Campo Descripcion, Tabla, Condición, Titulo
        row = PROCNASA.Funciones.ayudaF4x_(bloque.GetAllTemplateFields, TemplateCodeBox.Text, "Campo", "DescCampo", "Consulta", "IDCAMPOPLANTILLA", "Listado de Campos Plantilla", "TipoCampo", "TipoCampo", String.Empty, String.Empty)

        If Not row Is Nothing Then
            If row.Item("TipoCampo") <> CAMPOSPLANTILLA.epTipoDeDatos.nuTXT Then
                MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
                Exit Sub
            End If

            TemplateCodeBox.Text = (row.Item("DescCampo"))
            TemplateCodeBox.Tag = row.Item("IDCAMPOPLANTILLA")
            Me._sourceTemplateField = row.Item("Campo")
            TemplateNameBox.Focus()
        End If

    End Sub

    Private Sub TemplateNameBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TemplateNameBox.TextChanged
    End Sub

    Private Sub TemplateNameBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TemplateNameBox.KeyDown
        If e.KeyCode = Keys.F4 Then LookupField()
    End Sub

    ''' <summary>
    ''' Same steps as LookupTemplateField but lists GetCamposPlantilla and stores the code in
    ''' _sourceField.
    ''' </summary>
    Private Sub LookupField()
        Dim row As DataRow  'Resultados en control
        Dim bloque As CLS_BLOQUE

        bloque = New CLS_BLOQUE(BookCodeBox.Tag)
        'Nombre Campo Codigo,Nombre Campo Descripcion, Tabla, Condición, Titulo
        row = PROCNASA.Funciones.ayudaF4x_(bloque.GetCamposPlantilla, TemplateNameBox.Text, "Campo", "DescCampo", "Consulta", "IDCAMPOPLANTILLA", "Listado de Campos Plantilla", "TipoCampo", "TipoCampo", String.Empty, String.Empty)
        If Not row Is Nothing Then
            If row.Item("TipoCampo") <> CAMPOSPLANTILLA.epTipoDeDatos.nuTXT Then
                MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
                Exit Sub
            End If
            TemplateNameBox.Text = CType(row.Item("DescCampo"), String)
            TemplateNameBox.Tag = row.Item("IDCAMPOPLANTILLA")
            Me._sourceField = row.Item("Campo")
        End If

    End Sub

    ''' <summary>
    ''' Opens the destination step only when every source check passes. Disabling MainPanel stops
    ''' the source picks from changing while the destination is chosen.
    ''' </summary>
    Private Sub GoToSearchPanel()
        If FieldValidation() Then

            SearchPanel.Enabled = True
            SearchPanel.BringToFront()
            SearchCodeBox.Focus()
            MainPanel.Enabled = False

        End If
    End Sub

    'Verifica que se hayan diligenciado todos los campos obligatorios
    Private Function FieldValidation() As Boolean

        ' Checks stop at the first failure and focus the box at fault. The grid check expects
        ' DataSource to be the table LoadGrid bound.
        If BookCodeBox.Text.Trim.Length = 0 Then
            MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
            BookCodeBox.Focus()
            FieldValidation = False
        ElseIf TemplateCodeBox.Text.Trim.Length = 0 Then
            MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
            TemplateCodeBox.Focus()
            FieldValidation = False
        ElseIf TemplateNameBox.Text.Trim.Length = 0 Then
            MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
            TemplateNameBox.Focus()
            FieldValidation = False
        ElseIf Me.BookGrid.DataSource Is Nothing OrElse Me.BookGrid.DataSource.Rows.Count = 0 Then
            MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
            FieldValidation = False
        Else : FieldValidation = CaracterizarBusquedadeCampos()
        End If

    End Function

    ''' <summary>
    ''' Mirror of BookCodeBox_TextChanged for the destination block box and its two field boxes.
    ''' </summary>
    Private Sub SearchCodeBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchCodeBox.TextChanged 'Nombre del Bloque al que se crea
        If SearchCodeBox.Text.Trim.Length = 0 Then
            SearchDescBox.Text = String.Empty
            SearchDescBox.Enabled = False
            SearchTemplateBox.Text = String.Empty
            SearchTemplateBox.Enabled = False
        Else
            SearchDescBox.Enabled = True
            SearchTemplateBox.Enabled = True
        End If
    End Sub

    Private Sub SearchCodeBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SearchCodeBox.KeyDown
        If e.KeyCode = Keys.F4 Then LookupSearchBook()

    End Sub

    ''' <summary>
    ''' Mirror of LookupBook for the destination block, loading SearchGrid. It leaves
    ''' _headerTableName alone, so that field keeps the source block's table.
    ''' </summary>
    Private Sub LookupSearchBook()
        Dim row As DataRow  'Resultados en control

        Try
            'Nombre Campo Codigo,Nombre Campo Descripcion, Tabla, Condición, Titulo
            row = PROCNASA.Funciones.ayudaF4x_(CLS_BLOQUE.GetAllDescBloques, SearchCodeBox.Text, "DescBloque", "Bloque", "Consulta", "IDBLOQUE", "Listado de Bloques", String.Empty, String.Empty, String.Empty, String.Empty)

            If Not row Is Nothing Then
                Me.Cursor = Cursors.WaitCursor
                SearchCodeBox.Text = (row.Item("Codigo").ToString.Trim)
                SearchCodeBox.Tag = row.Item("IDBLOQUE").ToString.Trim

                'Carga Grid.
                Me.LoadGrid(SearchCodeBox.Tag, Me.SearchGrid)

                SearchTemplateBox.Text = String.Empty
                SearchTemplateBox.Tag = String.Empty

                SearchDescBox.Text = String.Empty
                SearchDescBox.Tag = String.Empty
                SearchTemplateBox.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Runs two scalar queries on one connection and passes only when both counts are equal; for
    ''' example 120 against 118 shows the message and returns False. DirectCast needs each scalar to
    ''' come back as a boxed Integer, so any other type throws and is caught as a failure. The
    ''' Finally closes the connection and restores the cursor on every path.
    ''' </summary>
    Private Function CaracterizarBusquedadeCampos() As Boolean

        Dim countSql As String = "" & _headerTableName & ""
        Dim fieldCountSql As String = "" & TemplateCodeBox.Tag & "" & _headerTableName & ""
        Dim connection As New SqlConnection(CONFIG.SystemConnectionString)
        Dim countCommand As New SqlCommand(countSql, connection)
        Dim fieldCountCommand As New SqlCommand(fieldCountSql, connection)

        Try
            Me.Cursor = Cursors.WaitCursor
            connection.Open()
            Dim totalCount As Integer = DirectCast(countCommand.ExecuteScalar(), Integer)
            Dim fieldCount As Integer = DirectCast(fieldCountCommand.ExecuteScalar(), Integer)
            If totalCount <> fieldCount Then
                MessageBox.Show("", "Campo Obligatorio")
                CaracterizarBusquedadeCampos = False
            Else
                CaracterizarBusquedadeCampos = True
            End If
        Catch ex As Exception
            MessageBox.Show("" & ex.Message, "Campo Obligatorio")
            CaracterizarBusquedadeCampos = False
        Finally
            connection.Close()
            Me.Cursor = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' Returns to the source step without clearing the destination picks, so they still apply if
    ''' the user comes back.
    ''' </summary>
    Private Sub EditorButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditorButton.Click

        Me.MainPanel.Enabled = True
        Me.MainPanel.BringToFront()
        BookCodeBox.Focus()
        Me.SearchPanel.Enabled = False

    End Sub

    Private Sub SearchTemplateBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTemplateBox.TextChanged
    End Sub

    Private Sub SearchTemplateBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SearchTemplateBox.KeyDown
        If e.KeyCode = Keys.F4 Then LookupSearchTemplateField()

    End Sub

    ''' <summary>
    ''' Destination counterpart of LookupTemplateField; it reads SearchCodeBox.Tag and stores the
    ''' code in _targetTemplateField, with the same text-type rule.
    ''' </summary>
    Private Sub LookupSearchTemplateField()
        Dim row As DataRow  'Resultados en control
        Dim bloque As CLS_BLOQUE

        bloque = New CLS_BLOQUE(SearchCodeBox.Tag)
        'Nombre Campo Codigo,Nombre Campo Descripcion, Tabla, Condición, Titulo
        row = PROCNASA.Funciones.ayudaF4x_(bloque.GetAllTemplateFields, SearchTemplateBox.Text, "Campo", "DescCampo", "Consulta", "IDCAMPOPLANTILLA", "Listado de Campos Plantilla", "TipoCampo", "TipoCampo", String.Empty, String.Empty)

        If Not row Is Nothing Then
            If row.Item("TipoCampo") <> CAMPOSPLANTILLA.epTipoDeDatos.nuTXT Then
                MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
                Exit Sub
            End If

            SearchTemplateBox.Text = (row.Item("DescCampo"))
            SearchTemplateBox.Tag = row.Item("IDCAMPOPLANTILLA")
            Me._targetTemplateField = row.Item("Campo")
            SearchDescBox.Focus()
        End If

    End Sub

    Private Sub SearchDescBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SearchDescBox.KeyDown
        If e.KeyCode = Keys.F4 Then LookupSearchField()


    End Sub

    ''' <summary>
    ''' Destination counterpart of LookupField; it stores the code in _targetField.
    ''' </summary>
    Private Sub LookupSearchField()
        Dim row As DataRow  'Resultados en control
        Dim bloque As CLS_BLOQUE

        bloque = New CLS_BLOQUE(SearchCodeBox.Tag)
        'Nombre Campo Codigo,Nombre Campo Descripcion, Tabla, Condición, Titulo
        row = PROCNASA.Funciones.ayudaF4x_(bloque.GetCamposPlantilla, SearchDescBox.Text, "Campo", "DescCampo", "Consulta", "IDCAMPOPLANTILLA", "Listado de Campos Plantilla", "TipoCampo", "TipoCampo", String.Empty, String.Empty)
        If Not row Is Nothing Then
            If row.Item("TipoCampo") <> CAMPOSPLANTILLA.epTipoDeDatos.nuTXT Then
                MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
                Exit Sub
            End If
            SearchDescBox.Text = CType(row.Item("DescCampo"), String)
            SearchDescBox.Tag = row.Item("IDCAMPOPLANTILLA")
            Me._targetField = row.Item("Campo")
        End If

    End Sub

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Transferir()
    End Sub


    ''' <summary>
    ''' OrElse short-circuits, so TransferirBloque runs only after FieldValidationII passes. The
    ''' form is disposed only after a transfer succeeds; on any failure it stays open with its picks
    ''' intact.
    ''' </summary>
    Private Sub Transferir()

        If Not FieldValidationII() OrElse Not TransferirBloque() Then
            Exit Sub
        Else

            MessageBox.Show(GlobalStrings.MSG_PROCESS_FINISHED, "BOOK GENERATOR")
            MyBase.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Destination checks mirror FieldValidation, then require the same field codes on both sides,
    ''' in this order: the template field first, then the second field. The last check rejects a
    ''' transfer whose block and both field descriptions are the same as the source, compared after
    ''' Trim.
    ''' </summary>
    Private Function FieldValidationII() As Boolean

        If SearchCodeBox.Text.Trim.Length = 0 Then
            MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
            SearchCodeBox.Focus()
            FieldValidationII = False
        ElseIf SearchTemplateBox.Text.Trim.Length = 0 Then
            MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
            SearchTemplateBox.Focus()
            FieldValidationII = False
        ElseIf SearchDescBox.Text.Trim.Length = 0 Then
            MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
            SearchDescBox.Focus()
            FieldValidationII = False
        ElseIf Me.SearchGrid.DataSource.Rows.Count = 0 Then
            MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
            FieldValidationII = False
        ElseIf _sourceTemplateField <> _targetTemplateField Then

            MessageBox.Show(GlobalStrings.MSG_INCOMPLETE_BOOK_GENERAR_ERROR0, "BOOK GENERATOR")
            Return False

        ElseIf _sourceField <> _targetField Then

            MessageBox.Show(GlobalStrings.MSG_INCOMPLETE_BOOK_GENERAR_ERROR1, "BOOK GENERATOR")
            Return False

        ElseIf BookCodeBox.Text.Trim = SearchCodeBox.Text.Trim And TemplateCodeBox.Text.Trim = SearchTemplateBox.Text.Trim And TemplateNameBox.Text.Trim = SearchDescBox.Text.Trim Then
            MessageBox.Show(GlobalStrings.MSG_FIELD_OBLIGATORY, "Campo Obligatorio")
            FieldValidationII = False
        Else : FieldValidationII = True
        End If

    End Function

    ''' <summary>
    ''' Takes the destination header table from a CLS_BLOQUE built on SearchCodeBox.Tag and the
    ''' source one from _headerTableName. It joins the destination and source field ids and the two
    ''' template field ids into one command run through SqlHelper.
    ''' </summary>
    Private Function TransferirBloque() As Boolean

        Dim headerTable As String
        Dim bloque As CLS_BLOQUE

        bloque = New CLS_BLOQUE(SearchCodeBox.Tag)

        Try
            Me.Cursor = Cursors.WaitCursor
            headerTable = bloque.TAB_ENC
            If SqlHelper.ExecuteNonQuery("" & SearchDescBox.Tag & _
                                          "" & TemplateNameBox.Tag & _
                                          " from " & headerTable & _
                                          "" & _headerTableName & _
                                          "" & _
                                          "" & SearchTemplateBox.Tag & _
                                          "" & TemplateCodeBox.Tag & _
                                          "", CONFIG.SystemConnectionString()) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("No se pudo transferir el dato por el error>> " & ex.Message, "Error")
            Return False
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Function

    ''' <summary>
    ''' KeyPreview is set in the designer, so the form sees Escape before the focused box does and
    ''' closes from any control.
    ''' </summary>
    Private Sub UtilityFormXa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The double-click handlers open the same lookups as F4 on each box.
    ''' </summary>
    Private Sub SearchCodeBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchCodeBox.DoubleClick
        LookupSearchBook()
    End Sub

    Private Sub SearchTemplateBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchTemplateBox.DoubleClick
        LookupSearchTemplateField()
    End Sub

    Private Sub SearchDescBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SearchDescBox.DoubleClick
        LookupSearchField()
    End Sub

    Private Sub BookCodeBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BookCodeBox.DoubleClick
        LookupBook()
    End Sub

    Private Sub TemplateCodeBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TemplateCodeBox.DoubleClick
        LookupTemplateField()
    End Sub

    Private Sub TemplateNameBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TemplateNameBox.DoubleClick
        LookupField()
    End Sub

    Private Sub BookCodeBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BookCodeBox.KeyPress

    End Sub

    ''' <summary>
    ''' Starts an external browser process on this form's help page.
    ''' </summary>
    Private Sub HelpButton_Click(sender As Object, e As EventArgs) Handles HelpButton.Click
        Dim Args As String = String.Format("http://localhost/help/helpemb.htm#{0}", p.h(), Me.Name)
        System.Diagnostics.Process.Start("iexplore.exe", Args)
    End Sub
End Class
