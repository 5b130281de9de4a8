' A user control that stacks itself inside a host panel and lists books in a grid, with one extra
' boolean column for each configuration row. The constructor stores the config id and the panel.
' AttachToPanel must then be called to place the control, build the extra columns from the
' configuration table and add the control to the panel. AddBookRow appends rows to that same
' table. Most methods catch exceptions and show them in a message box instead of rethrowing.
Imports LORVAVEX.MINETRA.CoreFoundation.eBook

Public NotInheritable Class ConfigGridControl

    Private _IdIntercambio As Integer = 0
    Private oPanel As System.Windows.Forms.Panel

    Sub New(ByVal IdTipoInforme As Integer, ByVal p_Panel As System.Windows.Forms.Panel)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        _IdIntercambio = IdTipoInforme
        oPanel = p_Panel
    End Sub

    Public Function GetConfigId() As Integer
        Return _IdIntercambio
    End Function

    Public Sub SetConfigId(ByVal idTipoInforme As Integer)
        _IdIntercambio = idTipoInforme
    End Sub

    Public Sub AttachToPanel()
        Try
            ' The control is placed below the controls already in the panel, since it is not yet
            ' one of them. For example, two existing controls of height 120 give y = 240. This
            ' assumes every stacked control has the same height.
            Dim posición As New System.Drawing.Point(0, Me.CantidadControles() * Me.Height)
            Me.Location = posición
            Me.Width = Me.oPanel.Width
            Me.CargarDatos()
            Me.oPanel.Controls.Add(Me)
        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show("error en: " & ex.TargetSite.Name & ".  " & ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub AddBookRow(ByVal oInforme As EntityObjects.CLS_BookInfo)
        Try
            If oInforme Is Nothing = False Then
                Dim oFila As DataRow = Me.dtDatos.NewRow()
                oFila("ID") = oInforme.Id
                oFila("Nombre") = oInforme.Name
                ' The book row starts with an empty critique and is unselected.
                oFila("Critica") = ""
                oFila("Sel") = False
                Me.dtDatos.Rows.Add(oFila)
            Else
                MessageBox.Show("No hay datos para mostrar.", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MessageBox.Show("error en: " & ex.TargetSite.Name & ".  " & ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function CantidadControles() As Integer
        Try
            Dim i As Integer = 0
            ' The panel is expected to hold only ConfigGridControl instances, because each child
            ' is cast to that type.
            For Each oControl As ConfigGridControl In Me.oPanel.Controls
                i += 1
            Next
            Return i
        Catch ex As Exception
            MessageBox.Show("error en: " & ex.TargetSite.Name & ".  " & ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    Private Sub CargarDatos()
        Try
            ' An id of zero or less adds no extra columns.
            If _IdIntercambio > 0 Then
                Dim Configuración As DataTable = CLS_CONFIGIMPORTEXCEL.getConfigTable2(Me.GetConfigId())
                If Configuración Is Nothing = False Then
                    If Configuración.Rows.Count > 0 Then
                        For Each oFilaC As DataRow In Configuración.Rows
                            ' Each column is named from the row's primary key, so key 7 gives
                            ' "Critica7". The grid style below maps to the same name. A duplicate
                            ' key throws, and the loop stops at that row.
                            dtDatos.Columns.Add("Critica" & oFilaC.Item(CLS_CONFIGIMPORTEXCEL.Fields.CLAVE_PRIMARIA), GetType(Boolean))
                            ' The False default fills these columns in rows added later by
                            ' AddBookRow. AllowNull on the grid column keeps them two-state.
                            Me.dtDatos.Columns("Critica" & oFilaC.Item(CLS_CONFIGIMPORTEXCEL.Fields.CLAVE_PRIMARIA)).DefaultValue = False
                            Dim col As New System.Windows.Forms.DataGridBoolColumn
                            col.AllowNull = False
                            col.HeaderText = oFilaC.Item("Critica").ToString.Trim()
                            col.MappingName = "Critica" & oFilaC.Item(CLS_CONFIGIMPORTEXCEL.Fields.CLAVE_PRIMARIA)
                            Me.dtsEstilolTabla.GridColumnStyles.Add(col)
                        Next
                    End If

                End If

            End If
        Catch ex As Exception
            MessageBox.Show("error en: " & ex.TargetSite.Name & ".  " & ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
