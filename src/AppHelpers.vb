' Helpers for Windows Forms screens that filter typed or pasted text against allowed character
' sets, run a count query to test for existing records, start an external program, and move data
' between grids, tables and a spreadsheet through a late-bound COM automation object. Every
' literal message, query fragment and character set comes from StringResolver.Resolve, so their
' contents are decided at run time. The export routines share one sequence: collect column headers
' and field names, create the automation object, prepare a workbook, write a header row, then
' write one row per DataRow, and finally release the COM reference in a Finally block. The module
' keeps no state of its own, relying instead on CONFIG, AppState and the shared data object.
Option Explicit On
Imports System.Data.OleDb
Imports System.IO
Imports System.Data.SqlClient
Imports LORVAVEX
Imports LORVAVEX.PROCNASA
Imports LORVAVEX.PROCNASA.[GLOBAL]
Imports LORVAVEX.PROCNASA.DataAccess

Module AppHelpers


    ''' <summary>
    ''' Returns the key code to accept, or 0 to reject it. A code whose character is absent from the
    ''' resolved allowed set starts as 0. Codes 13 (carriage return) and 8 (backspace) are always
    ''' accepted. Code 46 (period) is accepted only when Descimal lacks the resolved marker;
    ''' otherwise it keeps whatever the allowed-set check gave.
    ''' </summary>
    Public Function FilterKeyChar(ByVal Valor As Short, ByVal Descimal As String) As Short

        If InStr(StringResolver.Resolve(743556179), Chr(Valor)) = 0 Then
            FilterKeyChar = 0
        Else
            FilterKeyChar = Valor
        End If

        Select Case Valor

            Case 13, 8

                FilterKeyChar = Valor
            Case 46

                If InStr(Descimal, StringResolver.Resolve(743554590)) = 0 Then

                    FilterKeyChar = Valor

                End If


        End Select

    End Function
    ''' <summary>
    ''' Trims the box's text and keeps, in their original order, only the characters found in the
    ''' resolved set. For example, " xyx " with only x in the set returns "xx".
    ''' </summary>
    Public Function KeepAllowedChars(ByVal Txt As System.Windows.Forms.TextBox) As String

        Dim numbers As String = StringResolver.Resolve(743556194)

        Dim ReturnVal As String = String.Empty

        For i As Integer = 1 To Txt.Text.Trim.Length

            If InStr(numbers, Mid(Txt.Text.Trim, i, 1)) Then

                ReturnVal += Mid(Txt.Text.Trim, i, 1)

            End If

        Next

        Return ReturnVal

    End Function
    ''' <summary>
    ''' Applies the same trim-and-keep filter as KeepAllowedChars to a plain string instead of a
    ''' TextBox.
    ''' </summary>
    Public Function KeepAllowedText(ByVal Txt As String) As String

        Dim numbers As String = StringResolver.Resolve(743556194)

        Dim ReturnVal As String = String.Empty

        For i As Integer = 1 To Txt.Trim.Length

            If InStr(numbers, Mid(Txt.Trim, i, 1)) Then

                ReturnVal += Mid(Txt.Trim, i, 1)

            End If

        Next

        Return ReturnVal

    End Function
    ''' <summary>
    ''' Setting e.Handled suppresses any key whose character is missing from strData. The return
    ''' value is always the empty string.
    ''' </summary>
    Public Function RestrictKeyPress(ByVal Txt As System.Windows.Forms.TextBox, ByVal e As KeyPressEventArgs, ByVal strData As String) As String

        If InStr(strData, e.KeyChar) <= 0 Then

            e.Handled = True

        End If

        Return String.Empty

    End Function
    ''' <summary>
    ''' Keeps each trimmed character of Txt that also appears in Descimal. Because numbers is
    ''' assigned only after the loop finishes, any exception, such as a Nothing Txt, shows the error
    ''' and returns an empty string.
    ''' </summary>
    Public Function FilterCharsInSet(ByVal Txt As String, ByVal Descimal As String) As String

        Dim numbers As String = String.Empty

        Dim ReturnVal As String = String.Empty

        Try

            For i As Integer = 1 To Txt.Trim.Length

                If InStr(Descimal, Mid(Txt.Trim, i, 1)) Then

                    ReturnVal += Mid(Txt.Trim, i, 1)

                End If

            Next

            numbers = ReturnVal

        Catch ex As Exception

            MessageBox.Show(StringResolver.Resolve(743556156) + ex.TargetSite.Name + StringResolver.Resolve(743539796) + ex.Message + StringResolver.Resolve(743556332) + ex.StackTrace, StringResolver.Resolve(743539818), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        Return numbers

    End Function
    ''' <summary>
    ''' Runs a scalar count query for the given name on the system connection and returns True when
    ''' the count is above zero. If the query fails, the message box is shown and the function
    ''' returns its default, False.
    ''' </summary>
    Public Function RecordExists(ByVal Table As String) As Boolean

        Try

            ' Doubling single quotes lets the name sit inside a quoted SQL literal.
            If CInt(SqlHelper.ExecuteScalar(StringResolver.Resolve(743556320) + Replace(Table, "'", "''") + StringResolver.Resolve(743557962), CONFIG.SystemConnectionString)) > 0 Then

                RecordExists = True

            Else

                RecordExists = False

            End If

        Catch ex As Exception

            MessageBox.Show(StringResolver.Resolve(743557992) + ex.TargetSite.Name + StringResolver.Resolve(743539796) + ex.Message, StringResolver.Resolve(743539818), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Function
    ''' <summary>
    ''' Starts the program at Path with arguments built from the shared user's Iniciales and
    ''' Password and the Cabinet value. Any failure, including a missing file, shows a message
    ''' naming the path.
    ''' </summary>
    Public Sub LaunchExternalTool(ByVal Path As String, ByVal Cabinet As String)

        Dim Process As New Process
        Dim objProcessStartInfo As ProcessStartInfo

        Try

            ' InStrRev gives the 1-based position of the last separator, so Substring keeps
            ' everything up to and including that separator. For example, a last separator at
            ' position 9 keeps the first 9 characters, and no separator at all yields an empty
            ' working directory.
            Dim Workingpath As String = Path.Substring(0, InStrRev(Path, StringResolver.Resolve(743540752)))

            objProcessStartInfo = New ProcessStartInfo(Path)

            objProcessStartInfo.WorkingDirectory = Workingpath

            objProcessStartInfo.Arguments = String.Format(StringResolver.Resolve(743550769), AppState.d.Iniciales, AppState.d.Password, Cabinet).Trim

            Process.StartInfo = objProcessStartInfo

            Process.Start()

        Catch

            MessageBox.Show(StringResolver.Resolve(743557934) + Path, StringResolver.Resolve(743540865), MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try

    End Sub
    ''' <summary>
    ''' Exports the grid's first table style to a new workbook and then shows the application.
    ''' DataSource must be a DataTable, because any other source fails the CType below and the outer
    ''' Catch reports it.
    ''' </summary>
    Public Sub ExportGridToExcel(ByVal objDataGrid As DataGrid)


        Dim Excel As Object = Nothing
        ' These parallel arrays pair each header with its mapping name, and n counts the filled
        ' slots. They hold 100 columns; a 101st raises an exception that the outer Catch reports.
        Dim m_Columns(99) As String
        Dim m_Field(99) As String
        Dim xli As Integer
        Dim i As Integer
        Dim n As Integer

        Try

            If objDataGrid.DataSource Is Nothing Then

                MessageBox.Show(StringResolver.Resolve(743558095), StringResolver.Resolve(743558120), MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Exit Sub

            End If

            xli = 1

            i = 0

            n = 0

            If Not objDataGrid.TableStyles.Item(0) Is Nothing Then


                With objDataGrid.TableStyles.Item(0)

                    Dim colStyle As DataGridColumnStyle

                    For Each colStyle In .GridColumnStyles

                        m_Columns(n) = colStyle.HeaderText
                        m_Field(n) = colStyle.MappingName

                        n += 1

                    Next

                End With

            End If

            Try

                Excel = CreateObject(StringResolver.Resolve(743558017), System.String.Empty)

            Catch
                MessageBox.Show(StringResolver.Resolve(743558057), StringResolver.Resolve(743549508), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End Try

            With Excel

                ' Late-bound calls set a resolved property to 1, then get item 1 of a resolved
                ' collection and invoke a resolved method on it.
                CallByName(Excel, StringResolver.Resolve(743557713), CallType.Let, 1)

                .Workbooks.Add()

                CallByName(CallByName(Excel, StringResolver.Resolve(743557661), CallType.Get, 1), StringResolver.Resolve(743557676), CallType.Method)

            End With

            MessageBox.Show(StringResolver.Resolve(743557695), StringResolver.Resolve(743557880), MessageBoxButtons.OK, MessageBoxIcon.Information)


            ' Worksheet cells are 1-based, so the headers go in row 1 at columns i + 1, and xli
            ' then advances to the first data row.
            For i = 0 To n - 1

                Excel.Cells(xli, i + 1).Value = m_Columns(i)

            Next i

            xli += 1

            For Each Row As System.Data.DataRow In CType(objDataGrid.DataSource, System.Data.DataTable).Rows

                For i = 0 To n - 1

                    ' Each cell has its own Try, so a mapping name with no matching column leaves
                    ' that cell empty instead of stopping the export.
                    Try : Excel.Cells(xli, i + 1).Value = Row(m_Field(i)) : Catch : End Try

                Next

                xli += 1

            Next

            Excel.Visible = True

        Catch ex As Exception

            MessageBox.Show(StringResolver.Resolve(743557455) + ex.Message)

            Exit Sub

        Finally

            ' Finally runs even after Exit Sub in the Catch, so the COM reference is released on
            ' every path once the object exists.
            If Not Excel Is Nothing Then

                Runtime.InteropServices.Marshal.ReleaseComObject(Excel)

            End If

        End Try

    End Sub
    ''' <summary>
    ''' When m_Field is supplied, its entries serve as both header text and column names. Otherwise
    ''' every column name of the table is used. Unlike the grid export, the application becomes
    ''' visible before the cells are filled.
    ''' </summary>
    Public Sub ExportTableToExcel(ByVal objDataTable As DataTable, ByVal m_Field() As String)

        Dim Excel As Object = Nothing
        Dim i As Integer
        Dim n As Integer
        Dim xli As Integer

        Try

            If objDataTable Is Nothing Then

                MessageBox.Show(StringResolver.Resolve(743558095), StringResolver.Resolve(743558120), MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Exit Sub

            End If

            xli = 1

            i = 0

            n = 0

            If Not m_Field Is Nothing AndAlso m_Field.Length > 0 Then

                n = m_Field.Length

            Else

                ' ReDim allocates Count + 1 slots, but n counts only the filled ones, so 3 columns
                ' give 4 slots, n = 3, and the last slot is never read. Since m_Field is ByVal,
                ' the caller's reference is unaffected.
                ReDim m_Field(objDataTable.Columns.Count)

                With objDataTable

                    Dim column As System.Data.DataColumn

                    For Each column In .Columns()

                        m_Field(n) = column.ColumnName

                        n += 1

                    Next

                End With

            End If

            Try

                Excel = CreateObject(StringResolver.Resolve(743558017), System.String.Empty)

            Catch
                MessageBox.Show(StringResolver.Resolve(743558057), StringResolver.Resolve(743549508), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End Try

            With Excel

                CallByName(Excel, StringResolver.Resolve(743557713), CallType.Let, 1)

                .Workbooks.Add()

                CallByName(CallByName(Excel, StringResolver.Resolve(743557661), CallType.Get, 1), StringResolver.Resolve(743557676), CallType.Method)

            End With

            Excel.Visible = True

            For i = 0 To n - 1

                Excel.Cells(xli, i + 1).Value = m_Field(i)

            Next i

            xli += 1

            For Each Row As System.Data.DataRow In objDataTable.Rows

                For i = 0 To n - 1

                    Try : Excel.Cells(xli, i + 1).Value = Row(m_Field(i)) : Catch : End Try

                Next

                xli += 1

            Next

        Catch ex As Exception

            MessageBox.Show(StringResolver.Resolve(743557455) + ex.Message)

            Exit Sub

        Finally

            If Not Excel Is Nothing Then

                Runtime.InteropServices.Marshal.ReleaseComObject(Excel)

            End If

        End Try

    End Sub
    ''' <summary>
    ''' Writes the grid to the file built from mod_path_(Path), Nombre and the resolved extension.
    ''' It reuses that file if it exists and creates it otherwise, then closes and quits. This
    ''' routine does not check DataSource first.
    ''' </summary>
    Public Sub ExportGridToFile(ByVal objDataGrid As DataGrid, ByVal Path As String, ByVal Nombre As String)

        Dim Excel As Object = Nothing
        Dim m_Columns(99) As String
        Dim m_Field(99) As String
        Dim xli As Integer
        Dim i As Integer
        Dim n As Integer
        Dim Exist As Boolean

        Try

            xli = 1

            i = 0

            n = 0

            If Not objDataGrid.TableStyles.Item(0) Is Nothing Then

                With objDataGrid.TableStyles.Item(0)

                    Dim colStyle As DataGridColumnStyle

                    For Each colStyle In .GridColumnStyles

                        m_Columns(n) = colStyle.HeaderText
                        m_Field(n) = colStyle.MappingName

                        n += 1

                    Next

                End With

            End If

            Try

                Excel = CreateObject(StringResolver.Resolve(743558017), System.String.Empty)

            Catch
                MessageBox.Show(StringResolver.Resolve(743558057), StringResolver.Resolve(743549508), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub

            End Try

            With Excel

                ' Exist records which branch ran, because it later decides between Save on the
                ' opened file and SaveAs to the new path.
                If IO.File.Exists(Funciones.mod_path_(Path) + Nombre + StringResolver.Resolve(743557487)) Then

                    .Workbooks.Open(Funciones.mod_path_(Path) + Nombre + StringResolver.Resolve(743557487)) : Exist = True

                Else

                    CallByName(Excel, StringResolver.Resolve(743557713), CallType.Let, 1)

                    .Workbooks.Add() : Exist = False

                End If

                CallByName(CallByName(Excel, StringResolver.Resolve(743557661), CallType.Get, 1), StringResolver.Resolve(743557676), CallType.Method)

                ' The item fetched through the resolved collection is renamed to Nombre.
                CallByName(Excel, StringResolver.Resolve(743557661), CallType.Get, 1).Name = Nombre

            End With

            For i = 0 To n - 1

                Excel.Cells(xli, i + 1).Value = m_Columns(i)

            Next i

            xli += 1

            For Each Row As System.Data.DataRow In CType(objDataGrid.DataSource, System.Data.DataTable).Rows

                For i = 0 To n - 1

                    Try : Excel.Cells(xli, i + 1).Value = Row(m_Field(i)) : Catch : End Try

                Next

                xli += 1

            Next

            If Exist Then

                ' Workbooks(1) is the single workbook opened or added in this fresh instance.
                Excel.Workbooks(1).Save()

            Else

                Excel.Workbooks(1).SaveAs(Funciones.mod_path_(Path) + Nombre + StringResolver.Resolve(743557487))

            End If

            ' Closing releases the file, and quitting ends this instance, which is never made visible.
            Excel.Workbooks(1).Close()

            Excel.Quit()

        Catch ex As Exception

            MessageBox.Show(StringResolver.Resolve(743557455) + ex.Message)

            Exit Sub

        Finally

            If Not Excel Is Nothing Then

                Runtime.InteropServices.Marshal.ReleaseComObject(Excel)

            End If

        End Try

    End Sub
    ''' <summary>
    ''' Opens the trimmed path in a new instance and leaves it visible for the user. Only the .NET
    ''' reference is released, and the application is never quit here. A missing file produces a
    ''' warning that shows the untrimmed path.
    ''' </summary>
    Public Sub OpenWorkbook(ByVal objPath As String)

        Dim Excel As Object = Nothing

        Try

            If File.Exists(objPath.Trim) Then

                Try : Excel = CreateObject(StringResolver.Resolve(743558017), System.String.Empty) : Catch exp As Exception : MessageBox.Show(StringResolver.Resolve(743557418), StringResolver.Resolve(743549508), MessageBoxButtons.OK, MessageBoxIcon.Information) : Exit Sub : End Try

                Excel.Workbooks.Open(objPath.Trim)

                Excel.Visible = True

            Else

                MessageBox.Show(StringResolver.Resolve(743557519) + objPath + StringResolver.Resolve(743557520), StringResolver.Resolve(743557207), MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If

        Catch ex As Exception

            MessageBox.Show(StringResolver.Resolve(743557455) + ex.Message)

            Exit Sub

        Finally

            If Not Excel Is Nothing Then

                Runtime.InteropServices.Marshal.ReleaseComObject(Excel)

            End If

        End Try

    End Sub
    ''' <summary>
    ''' Loads the row for dashboard Dash and reads a resolved type column from the first row. One
    ''' value opens DashboardForm with the dashboard and session ids, and another opens SessionForm.
    ''' A DBNull value, any other value or no row shows nothing.
    ''' </summary>
    Public Sub ShowDashboardForUser(ByVal Dash As Integer, ByVal Session As String)

        Dim chartDs As DataTable

        Try

            ' SetDataAdapter_ must run before Fill, because it prepares the shared adapter with
            ' the query and the appended id.
            Call CType(AppState.c, CLS_SQL_DATA).SetDataAdapter_(StringResolver.Resolve(743557222) + CStr(Dash))

            chartDs = New DataTable

            Call CType(AppState.c, CLS_SQL_DATA).DataAdapter.Fill(chartDs)

            If chartDs.Rows.Count > 0 Then


                If IsDBNull(chartDs.Rows(0).Item(StringResolver.Resolve(743557147))) Then

                ElseIf chartDs.Rows(0).Item(StringResolver.Resolve(743557147)) = StringResolver.Resolve(743557164) Then

                    Dim ec As New DashboardForm

                    ec.DashBoardId = Dash
                    ' CInt runs only in this branch, so a non-numeric Session fails here and the
                    ' Catch reports it.
                    ec.SessionId = CInt(Session)

                    ec.ShowDialog()

                    ' Forms shown with ShowDialog are not disposed when they close, so each one is
                    ' disposed explicitly.
                    ec.Dispose()

                ElseIf chartDs.Rows(0).Item(StringResolver.Resolve(743557147)) = StringResolver.Resolve(743557156) Then

                    Dim RP As New SessionForm(1, Dash)

                    RP.ShowDialog()

                    RP.Dispose()


                End If

            End If

        Catch ex As Exception

            MessageBox.Show(StringResolver.Resolve(743557180) + ex.TargetSite.Name + StringResolver.Resolve(743539796) + ex.Message, StringResolver.Resolve(743539818), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End Try

    End Sub
End Module
