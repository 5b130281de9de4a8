''' <summary>
''' Dialog that gives each non-blank key value of a source table a single letter and lets the user
''' edit an expression written with those letters. The table, the key column name and the incoming
''' result text come from the second constructor or the setters, and must be set before the form
''' loads. On load, the letter table is built and bound to the grid first. It is then filled from
''' the source rows in CODIGO order, and the incoming text is rewritten with letters. Accept turns
''' the edited text into the result text that GetResultText returns.
''' </summary>
Public NotInheritable Class ValueMapForm

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Keeps references to the caller's table and strings; nothing is read from them until Load.
    ''' </summary>
    Public Sub New(ByVal tablaValores As System.Data.DataTable, ByVal xlDatoTDB As String, ByVal xlDatoTDR As String)
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        PDT = tablaValores
        XsCampoAMostrarEnTDB = xlDatoTDB
        XsCampoAMostrarEnTDR = xlDatoTDR

    End Sub

    ''' <summary>
    ''' Working table of letter/value pairs. CargarTemporal adds its columns, CargarValores adds its
    ''' rows, and AceptarBTN_Click reads them back.
    ''' </summary>
    Private TemporalDT As New System.Data.DataTable(NOMBRE_TABLA_PARRAFO)
    Private PDT As System.Data.DataTable
    Private XsCampoAMostrarEnTDB As String  'Se visualiza en la TDB
    Private XsCampoAMostrarEnTDR As String  'Se visualiza en la TDR

    Public Function GetSourceTable() As System.Data.DataTable
        GetSourceTable = PDT
    End Function
    Public Sub SetSourceTable(ByVal Value As System.Data.DataTable)
        PDT = Value
    End Sub
    Public Function GetKeyColumnName() As String
        GetKeyColumnName = XsCampoAMostrarEnTDB
    End Function
    Public Sub SetKeyColumnName(ByVal Value As String)
        XsCampoAMostrarEnTDB = Value
    End Sub
    ''' <summary>
    ''' Returns the incoming text until Accept succeeds, then the uppercased converted text.
    ''' </summary>
    Public Function GetResultText() As String
        GetResultText = XsCampoAMostrarEnTDR
    End Function
    Public Sub SetResultText(ByVal Value As String)
        XsCampoAMostrarEnTDR = Value
    End Sub
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Order matters: CargarValores fills ABREVIATURA and VALOR columns that exist only
            ' after CargarTemporal has run.
            CargarTemporal()
            CargarValores()
        Catch ex As Exception
            MessageBox.Show("Error en el '" + ex.TargetSite.Name + "': " + ex.Message, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub AceptarBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AceptarBTN.Click
        Dim XsLABElANTIGUO, XsLABElNUEVO As String
        Dim MiRow As DataRow
        Try
            ' Blank or whitespace-only input leaves the result text unchanged and keeps the form
            ' open.
            If (SustituirTXT.Text.Trim() <> String.Empty) Then
                XsLABElNUEVO = SustituirTXT.Text.Trim
                XsLABElANTIGUO = XsLABElNUEVO
                'localizar el valor a sustituir
                For Each MiRow In TemporalDT.Rows
                    ' Each row's trimmed VALOR found anywhere in the text is replaced by its
                    ' letter in lower case, taking rows in grid order. The final ToUpper then
                    ' uppercases letters and the rest of the text alike.
                    XsLABElANTIGUO = Replace(XsLABElANTIGUO, MiRow.Item("VALOR").ToString.Trim, MiRow.Item("ABREVIATURA").ToString.Trim.ToLower)
                Next
                'ponerlo en el string a devolver
                XsCampoAMostrarEnTDR = XsLABElANTIGUO.ToUpper
                ' Reached only when conversion succeeds; an exception skips the close and shows
                ' the message instead.
                Me.Close()
            Else
                MessageBox.Show("No se han introducido valores para el parámetro de salida", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("Error en el '" + ex.TargetSite.Name + "': " + ex.Message, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub CargarTemporal()
        Try
            'Crear estructura de tabla de trabajo temporal
            TemporalDT.Columns.Add("ABREVIATURA", GetType(System.String))
            TemporalDT.Columns.Add("VALOR", GetType(System.String))
            Me.RejillaMantExtension.DataSource = TemporalDT
            'Dar forma a la rejilla
            Dim ts As New System.Windows.Forms.DataGridTableStyle
            Dim tsVALOR As New DataGridTextBoxColumn
            Dim tsABREVIATURA As New DataGridTextBoxColumn
            ' The colours and column widths apply only because this MappingName matches the name
            ' of the bound table.
            ts.MappingName = TemporalDT.TableName
            ts.AlternatingBackColor = Color.GhostWhite
            ts.BackColor = Color.GhostWhite
            ts.ForeColor = Color.MidnightBlue
            ts.GridLineColor = Color.RoyalBlue
            ts.HeaderBackColor = Color.MidnightBlue
            ts.HeaderFont = New Font("Arial", 8, FontStyle.Bold)
            ts.HeaderForeColor = Color.Lavender
            ts.LinkColor = Color.Teal
            ts.SelectionBackColor = Color.MediumSlateBlue
            ts.SelectionForeColor = Color.White
            'Columna Abreviatura
            tsABREVIATURA.MappingName = "ABREVIATURA"
            tsABREVIATURA.Width = 40
            tsABREVIATURA.HeaderText = "ABREVIATURA"
            tsABREVIATURA.NullText = String.Empty
            ts.GridColumnStyles.Add(tsABREVIATURA)

            'Columna Valor
            tsVALOR.MappingName = "VALOR"
            tsVALOR.Width = 195
            tsVALOR.HeaderText = "DESCRIPCION"
            tsVALOR.NullText = String.Empty
            ts.GridColumnStyles.Add(tsVALOR)
            Me.RejillaMantExtension.TableStyles.Add(ts)
        Catch ex As Exception
            MessageBox.Show("Error en el '" + ex.TargetSite.Name + "': " + ex.Message, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CargarValores()
        Try
            Dim MFila As System.Data.DataRow
            Dim XsCadena As String
            ' Counts only rows that received a letter, so rows with a blank key consume no letter.
            Dim ContAbreviatura As Integer = 0
            'Controlar el filtrado
            Dim HaLlegadoAFiltrar As Boolean = False
            ' Uppercased so the uppercased key values replaced below can match regardless of the
            ' caller's casing.
            XsCadena = XsCampoAMostrarEnTDR.Trim.ToUpper
            ' All current rows sorted by CODIGO, which must exist as a column; this order decides
            ' which row gets which letter.
            Dim Filas() As Data.DataRow = Me.PDT.Select(String.Empty, "CODIGO ASC", Data.DataViewRowState.CurrentRows)
            For Each MFila In Filas
                If MFila.Item(XsCampoAMostrarEnTDB).ToString.Trim <> String.Empty Then   'lo cargamos en la tabla
                    Dim MiRow As DataRow = TemporalDT.NewRow
                    ' 0 gives A, 1 gives B, 25 gives Z; a 27th row would get Chr(91), which is "["
                    ' rather than a letter.
                    MiRow.Item("ABREVIATURA") = Chr(Asc("A") + ContAbreviatura)
                    MiRow.Item("VALOR") = MFila.Item(Me.GetKeyColumnName()).ToString.Trim
                    TemporalDT.Rows.Add(MiRow)
                    'El campo valor se guarda en el texto del xl
                    If XsCampoAMostrarEnTDR.Trim <> String.Empty Then
                        ' The value is substituted only if exactly one current row has it; single
                        ' quotes are doubled so the filter expression stays valid.
                        If Me.PDT.Select(Me.GetKeyColumnName() + "='" + _
                                       MFila.Item(Me.GetKeyColumnName()).ToString.Trim.Replace("'", "''") + "'", String.Empty, Data.DataViewRowState.CurrentRows).Length = 1 Then
                            ' Example: rows CODIGO 1 "Alto", 2 blank, 3 "Bajo" with incoming text
                            ' "alto + bajo" give "A + B", since the blank row takes no letter.
                            XsCadena = Replace(XsCadena, MFila.Item(Me.GetKeyColumnName()).ToString.Trim.ToUpper, Chr(Asc("A") + ContAbreviatura).ToString.Trim)
                        Else
                            HaLlegadoAFiltrar = True
                        End If
                    End If
                    ContAbreviatura += 1
                End If
            Next
            ' If any key value appeared more than once, the partly converted text is not shown and
            ' the box stays empty.
            If Not HaLlegadoAFiltrar Then
                Me.SustituirTXT.Text = XsCadena.Trim
            End If
        Catch ex As Exception
            MessageBox.Show("Error en el '" + ex.TargetSite.Name + "': " + ex.Message, "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub CancelarBTN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelarBTN.Click

    End Sub
    Private Sub ValueMapForm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape disposes the form directly, so the result text keeps its incoming value.
            MyBase.Dispose()
        End If
    End Sub
End Class
