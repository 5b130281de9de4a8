' Shows a list of books in a grid so the user can reorder them, with one checkbox column per
' template configuration point plus an insert column, and reports whether the user confirmed. The
' caller passes the books through the constructor and may supply the point table through
' SetConfigTable; otherwise the table is loaded on the first activation from the first book's
' template. On that activation loadColumns builds the grid columns and then loadPoints fills
' DataTable1. The up and down handlers reorder rows by swapping ID values in a view sorted by ID,
' and GetIsConfirmed reads the outcome after the form closes.
Imports LORVAVEX.PROCNASA.Forms.Generic
Imports LORVAVEX.MINETRA.CoreFoundation.eBOOK.BusinessLayer
Imports LORVAVEX.MINETRA.WinForms
Imports LORVAVEX.MINETRA.CoreFoundation.eBook
Imports LORVAVEX.MINETRA.CoreFoundation.eBook.EntityObjects

Public NotInheritable Class BookSelectionForm
    Inherits FRM_EBook_Grl1

    ''' <summary>
    ''' Cleared at the start of the first activation, so the load runs only once even if it fails;
    ''' later activations only reset the cursor.
    ''' </summary>
    Private blFirstActivation As Boolean = True

    Private dtAuxiliar As DataTable

    Private dtTemplatePoints As DataTable

    'variable global que tendra todos los registros del libro a mostrar en la retícula
    Private Books As List(Of CLS_BookInfo)

    ''' <summary>
    ''' Set only by the accept button; stays False when the form is closed any other way.
    ''' </summary>
    Private _blResult As Boolean = False

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' With the parameterless constructor Books stays Nothing, and the first activation only shows
    ''' the no-points message.
    ''' </summary>
    Public Sub New(ByVal Libros As List(Of CLS_BookInfo))
        MyBase.New()
        InitializeComponent()
        Books = Libros
    End Sub

    Public Function GetIsConfirmed() As Boolean
        Return _blResult
    End Function

    ''' <summary>
    ''' Takes effect only if called before the first activation; a table supplied here skips the
    ''' lookup by template.
    ''' </summary>
    Public Sub SetConfigTable(ByVal dt As DataTable)
        dtTemplatePoints = dt
    End Sub

    Private Sub BookSelectionForm_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Try
            If blFirstActivation Then
                blFirstActivation = False
                Me.Cursor = Cursors.WaitCursor

                ' A missing or empty book list shows the message, but an empty point table loads
                ' nothing and shows no message.
                If Books IsNot Nothing AndAlso Books.Count > 0 Then

                    If dtTemplatePoints Is Nothing Then
                        dtTemplatePoints = CLS_CONFIGIMPORTEXCEL.getConfigTable2(Books(0).TemplateId)
                    End If

                    If Not dtTemplatePoints Is Nothing AndAlso dtTemplatePoints.Rows.Count > 0 Then
                        ' Columns are added before any row is created, so each new row picks up
                        ' the False default of every point column.
                        loadColumns()
                        loadPoints(Books, DataTable1)
                    End If

                Else
                    MessageBox.Show("No hay puntos a cargar", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Ocurrio el siguiente error al ejecutar:" & ex.TargetSite.Name & ", " & ex.Message, "Error no controlado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        _blResult = True
        Me.Close()
    End Sub

    Private Sub SubirItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubirItem.Click
        Try
            ' bContinua blocks a second move while one is running, and it is reset in Finally even
            ' after an error.
            If bContinua = True Then
                bContinua = False
                Me.Cursor = Cursors.WaitCursor
                ' Row 0 has nothing above it and -1 means no current row, so both are skipped.
                If DataGrid.CurrentRowIndex > 0 Then
                    'Movemos el registro actual
                    Dim row As DataRowView = DataView1(DataGrid.CurrentRowIndex)
                    'Traemos el registro superior
                    Dim rowSuperior As DataRowView = DataView1(DataGrid.CurrentRowIndex - 1)
                    'Guardamos el ID del registro a mover
                    Dim ID As Integer = CInt(row("ID"))
                    ' Because DataView1 is sorted by ID, swapping the IDs moves the row: a current
                    ' row at index 2 with ID 3 and the row above with ID 2 trade values, so the
                    ' current row sorts to index 1.
                    row("ID") = rowSuperior("ID")
                    rowSuperior("ID") = ID
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Ocurrio el siguiente error al ejecutar:" + ex.TargetSite.Name + ", " + ex.Message, "Error no controlado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            bContinua = True
        End Try
    End Sub

    Private Sub BajarItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BajarItem.Click
        Try
            If bContinua = True Then
                bContinua = False
                Me.Cursor = Cursors.WaitCursor
                'Obtenemos el indice del registro actual
                ' The last row has nothing below it, so it never moves down.
                If DataGrid.CurrentRowIndex >= 0 Then
                    'Validamos que no se salga de rango
                    If DataGrid.CurrentRowIndex < DataView1.Count - 1 Then
                        'Movemos el registro actual
                        Dim row As DataRowView = DataView1(DataGrid.CurrentRowIndex)
                        'Traemos el registro inferior
                        Dim rowSuperior As DataRowView = DataView1(DataGrid.CurrentRowIndex + 1)
                        'Guardamos el ID del registro a mover
                        Dim ID As Integer = CInt(row("ID"))
                        ' Same swap as moving up, but with the row below: IDs 3 and 4 trade, so
                        ' the current row sorts one place lower.
                        row("ID") = rowSuperior("ID")
                        rowSuperior("ID") = ID
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Ocurrio el siguiente error al ejecutar:" + ex.TargetSite.Name + ", " + ex.Message, "Error no controlado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            bContinua = True
        End Try
    End Sub

    'SUBPROCESO PARA AGREGAR COLS
    Private Sub loadColumns()
        Try
            ' Also requires a positive TemplateId on the first book; otherwise no columns are
            ' added at all.
            If (Not Books Is Nothing AndAlso Books.Count > 0 AndAlso Not Books(0) Is Nothing AndAlso Books(0).TemplateId > 0 AndAlso _
                Not dtTemplatePoints Is Nothing AndAlso dtTemplatePoints.Rows.Count > 0) Then

                For Each r As DataRow In dtTemplatePoints.Rows
                    ' Column names come from ConfigId, so ConfigId 7 gives "Id_7"; a repeated
                    ' ConfigId makes Add throw, leaving the columns added before it in place.
                    DataTable1.Columns.Add("Id_" & r("ConfigId"), GetType(Boolean))
                    DataTable1.Columns("Id_" & r("ConfigId")).DefaultValue = False

                    Dim colTextoNombre As New DataGridBoolColumn
                    colTextoNombre.AllowNull = False
                    ' The header comes from the row's "Id_" field, not from ConfigId.
                    colTextoNombre.HeaderText = r("Id_").ToString().Trim()
                    colTextoNombre.MappingName = "Id_" & r("ConfigId")
                    DataGridTableStyle.GridColumnStyles.Add(colTextoNombre)
                Next

                Dim colTextoNombre1 As New DataGridBoolColumn
                colTextoNombre1.AllowNull = False
                colTextoNombre1.HeaderText = "Insertar punto al libro"
                colTextoNombre1.MappingName = "Code_1"
                DataGridTableStyle.GridColumnStyles.Add(colTextoNombre1)

                ' Receives the number of column styles added so far, which is the position this ID
                ' column takes once added.
                Dim columnOrden As New CLS_GridColumnEnable(DataGridTableStyle.GridColumnStyles.Count)
                columnOrden.Editable = False
                columnOrden.HeaderText = "ID"
                columnOrden.MappingName = "ID"
                columnOrden.Alignment = HorizontalAlignment.Center
                columnOrden.Width = 40
                DataGridTableStyle.GridColumnStyles.Add(columnOrden)
                ' Sorting by ID makes the ID values the display order, which both move handlers
                ' depend on.
                DataView1.Sort = "ID"

            End If
        Catch ex As Exception
            MessageBox.Show("Ocurrio el siguiente error al ejecutar:" + ex.TargetSite.Name + ", " + ex.Message, "Error no controlado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Walks only top-level nodes; a node is listed only when it has a Tag and the book fetched by
    ''' that Tag has a non-blank PartialName1.
    ''' </summary>
    Private Sub loadPoints(ByVal tree As TreeView, ByVal dt1 As DataTable)
        Dim Node As TreeNode
        Dim nodo As DataRow
        Dim contador As Integer = 1
        Try
            If (Not tree Is Nothing AndAlso Not dt1 Is Nothing) Then
                For Each Node In tree.Nodes
                    If (Not Node.Tag Is Nothing) Then
                        If (New CLS_Book().GetBook(CInt(Node.Tag)).PartialName1.Trim <> String.Empty) Then
                            nodo = dt1.NewRow()
                            If (Not Node.Tag Is Nothing) Then nodo("ID") = Node.Tag
                            nodo("Code_1") = Node.Text
                            ' Overwrites the Tag stored above, so ID ends up as the running
                            ' position 1, 2, 3.
                            nodo("ID") = contador
                            dt1.Rows.Add(nodo)
                            contador = contador + 1
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Ocurrio el siguiente error al ejecutar:" & ex.TargetSite.Name & ", " & ex.Message, "Error no controlado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub loadPoints(ByVal arrBooks As List(Of CLS_BookInfo), ByVal dt1 As DataTable)
        Dim nodo As DataRow
        Dim contador As Integer = 1
        Try
            If (arrBooks IsNot Nothing AndAlso arrBooks.Count > 0 AndAlso dt1 IsNot Nothing AndAlso Not dtTemplatePoints Is Nothing AndAlso dtTemplatePoints.Rows.Count > 0) Then
                For Each ObjBook As CLS_BookInfo In arrBooks
                    If (ObjBook IsNot Nothing) Then
                        nodo = dt1.NewRow()
                        nodo("ID") = ObjBook.Id
                        nodo("Nombre") = ObjBook.Name
                        ' ID holds the list position, not the book Id; Nothing entries are skipped
                        ' without using a number, so books [A, Nothing, B] get IDs 1 and 2.
                        nodo("ID") = contador
                        dt1.Rows.Add(nodo)
                        contador = contador + 1
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Ocurrio el siguiente error al ejecutar:" + ex.TargetSite.Name + ", " + ex.Message, "Error no controlado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
