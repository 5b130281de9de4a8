Imports NASA.PROCNASA.DataAccess
Imports NASA.PROCNASA.GLOBAL

Public NotInheritable Class MainForm
    Inherits Form
#Region "Define Variables"
    ''' <summary>
    ''' Held for the Load handler, which fills the table through its data adapter.
    ''' </summary>
    Dim _data As New CLS_SQL_DATA(CONFIG.SystemConnectionString)
    ''' <summary>
    ''' The one table filled here feeds the list and every bound box, so they all share a single row
    ''' position.
    ''' </summary>
    Dim _dataSet As New DataSet(StringResolver.Resolve(743557104))
    ''' <summary>
    ''' The caller must set these before the form is shown, because the Load handler copies them
    ''' into the new row.
    ''' </summary>
    Public Title, Url, Summary, Password, Status As String
#End Region

#Region "Constructor"

    Public Sub New() 
        MyBase.New()

        'This call is required by the InitializeComponent method.
        InitializeComponent()

    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Runs once when the form loads: it fills the table, appends one row built from the public
    ''' fields, then binds the controls. The row is added before binding and before SelectedIndex is
    ''' set, so the last index already exists and the bound boxes open on the new entry.
    ''' </summary>
    Private Sub Generate_User_Information(sender As Object, e As EventArgs) Handles MyBase.Load
        _data.SetDataAdapter_(StringResolver.Resolve(743556378))
        _data.DataAdapter.Fill(_dataSet, StringResolver.Resolve(743556572))
        ' NewRow only creates a row with the table's columns; Rows.Add puts it at the end, so
        ' Rows.Count - 1 below points at it. For example, with 5 loaded rows the new row is at
        ' index 5.
        _dataSet.Tables(StringResolver.Resolve(743556572)).Rows.Add(_dataSet.Tables(StringResolver.Resolve(743556572)).NewRow)
        ' This column gets a fixed value rather than a caller value, and it is also the list's
        ' DisplayMember, so the new entry shows in the list under that text.
        _dataSet.Tables(StringResolver.Resolve(743556572)).Rows((_dataSet.Tables(StringResolver.Resolve(743556572)).Rows.Count - 1))(StringResolver.Resolve(743556586)) = StringResolver.Resolve(743556604)
        _dataSet.Tables(StringResolver.Resolve(743556572)).Rows((_dataSet.Tables(StringResolver.Resolve(743556572)).Rows.Count - 1))(StringResolver.Resolve(743547767)) = Title
        _dataSet.Tables(StringResolver.Resolve(743556572)).Rows((_dataSet.Tables(StringResolver.Resolve(743556572)).Rows.Count - 1))(StringResolver.Resolve(743547842)) = Url
        _dataSet.Tables(StringResolver.Resolve(743556572)).Rows((_dataSet.Tables(StringResolver.Resolve(743556572)).Rows.Count - 1))(StringResolver.Resolve(743547676)) = Summary
        _dataSet.Tables(StringResolver.Resolve(743556572)).Rows((_dataSet.Tables(StringResolver.Resolve(743556572)).Rows.Count - 1))(StringResolver.Resolve(743547682)) = Password
        _dataSet.Tables(StringResolver.Resolve(743556572)).Rows((_dataSet.Tables(StringResolver.Resolve(743556572)).Rows.Count - 1))(StringResolver.Resolve(743556485)) = Status
        'PageList.DataSource is defined.
        PageList.DataSource = _dataSet.Tables(StringResolver.Resolve(743556572))
        'The value to be displayed in the ListBox is defined
        PageList.DisplayMember = StringResolver.Resolve(743556586)
        'Selection index is defined.
        PageList.SelectedIndex = (_dataSet.Tables(StringResolver.Resolve(743556572)).Rows.Count - 1)
        'Bound data are defined.
        TextBoxTitle.DataBindings.Add(StringResolver.Resolve(743556504), _dataSet.Tables(StringResolver.Resolve(743556572)), StringResolver.Resolve(743547767))
        ' Every box binds to the same table object as PageList.DataSource, so each follows the
        ' list's selection.
        TextBoxUrl.DataBindings.Add(StringResolver.Resolve(743556504), _dataSet.Tables(StringResolver.Resolve(743556572)), StringResolver.Resolve(743547842))
        TextBoxSummary.DataBindings.Add(StringResolver.Resolve(743556504), _dataSet.Tables(StringResolver.Resolve(743556572)), StringResolver.Resolve(743547676))
        TextBoxPassword.DataBindings.Add(StringResolver.Resolve(743556504), _dataSet.Tables(StringResolver.Resolve(743556572)), StringResolver.Resolve(743547682))
        ComboBoxStatus.DataBindings.Add(StringResolver.Resolve(743556525), _dataSet.Tables(StringResolver.Resolve(743556572)), StringResolver.Resolve(743556485))
   End Sub

    Private Sub Button_Cancel(sender As Object, e As EventArgs) Handles ButtonClose.Click
        'Closes form.
        Close()
    End Sub

    ''' <summary>
    ''' TextBoxUrl is disabled and shows the caller's Url, so TextBoxSearch is the only one of the
    ''' two the user can fill. The shown code has no call that writes the dataset back.
    ''' </summary>
    Private Sub Button_Save(sender As Object, e As EventArgs) Handles ButtonSave.Click
        'If TextBoxSearch or TextBoxUrl has no value, the form isn't closed and an error message is given.
        If TextBoxSearch.Text = String.Empty Or TextBoxUrl.Text = String.Empty Then
            Call MessageBox.Show(StringResolver.Resolve(743556538), StringResolver.Resolve(743550575), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Leaving here skips Close, so the dialog stays open for correction.
            Exit Sub
        End If
        Close()
    End Sub

#End Region

End Class
