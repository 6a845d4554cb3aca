' Maintains the Modelli table of an OleDb database: the form lists every model in a grid and lets
' the user save or delete one by its Codice. Key handlers filter typing, so Codice and the Aux
' boxes take only digits, while Core H and Core W take a short decimal. Save runs RecordDelete
' then RecordInsert inside the transaction held in TransDBA. The Delete button calls RecordDelete
' alone, and both actions reload the grid through UpdateDataGridMod.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Keyence.AutoID.SDK
Imports System.Data.OleDb
Imports System.Configuration

Public Class FormRicette

    ''' <summary>
    ''' The form cannot be built unless the configuration has a "DBA_Recipt" connection string. Each
    ''' command opens and closes this connection, except while Save holds it open in TransDBA.
    ''' </summary>
    Private ConnDBA As New OleDbConnection(ConfigurationManager.ConnectionStrings("DBA_Recipt").ConnectionString)
    ''' <summary>
    ''' Set only while Save runs; RecordDelete and RecordInsert enlist in it when set, and otherwise
    ''' open and close ConnDBA themselves.
    ''' </summary>
    Private TransDBA As OleDbTransaction
    Private dt As New DataTable


    Private Sub FormRicette_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBoxInsJoint.Items.Clear()
        ComboBoxInsJoint.Items.Add("STD-R")
        ComboBoxInsJoint.Items.Add("STD-L")
        ComboBoxInsJoint.Items.Add("BLOCK-P")
        ComboBoxInsJoint.Items.Add("BLOCK-Q")
        ComboBoxInsJoint.Items.Add("PLUMBING-P")
        ComboBoxInsJoint.Items.Add("PLUMBING-Q")
        ComboBoxInsJoint.Items.Add("SHORT-R")
        ComboBoxInsJoint.Items.Add("SHORT-L")
        ' No joint type is preselected, so Save refuses the form until one is picked; the Aux
        ' boxes start at 0 because they are optional.
        ComboBoxInsJoint.Text = ""
        TextBoxInsCod.Text = ""
        TextBoxInsDesc.Text = ""
        TextBoxInsCoreH.Text = ""
        TextBoxInsCoreW.Text = ""
        TextBoxInsAux1.Text = "0"
        TextBoxInsAux2.Text = "0"
        TextBoxInsAux3.Text = "0"
        TextBoxInsAux4.Text = "0"


        UpdateDataGridMod()

    End Sub
    Private Sub UpdateDataGridMod()

        ' The grid is unbound before the table's rows and columns are cleared, then rebound to the
        ' reloaded table below.
        DataGridViewMod.DataSource = Nothing
        dt.Clear()
        dt.Rows.Clear()
        dt.Columns.Clear()

        ConnDBA.Open()

        Dim sqlstring As String = "SELECT * FROM Modelli order by Codice asc"
        Dim CMD As New OleDbCommand(sqlstring, ConnDBA)
        Dim RDR As OleDbDataReader = CMD.ExecuteReader

        dt.Load(RDR)

        ConnDBA.Close()

        DataGridViewMod.DataSource = dt
        DataGridViewMod.AutoResizeColumns()
    End Sub
    Private Sub RecordDelete()
        If TransDBA Is Nothing Then ConnDBA.Open()

        Dim sqlstring As String = "DELETE FROM Modelli WHERE Codice = ?"

        Dim CMD As New OleDbCommand(sqlstring, ConnDBA, TransDBA)
        ' Val turns the typed code into a Double, so "120" gives 120 and the row is matched by
        ' number.
        CMD.Parameters.AddWithValue("?", Val(TextBoxInsCod.Text))
        CMD.ExecuteScalar()

        If TransDBA Is Nothing Then ConnDBA.Close()

    End Sub
    Private Sub RecordInsert()
        If TransDBA Is Nothing Then ConnDBA.Open()

        ' OleDb binds ? placeholders by position, so the nine values below must follow the table's
        ' column order: code, description, Core H, Core W, joint, then the four Aux values.
        Dim sqlstring As String = "INSERT INTO Modelli VALUES (?,?,?,?,?,?,?,?,?)"
        Dim CMD As New OleDbCommand(sqlstring, ConnDBA, TransDBA)
        CMD.Parameters.AddWithValue("?", Val(TextBoxInsCod.Text))
        CMD.Parameters.AddWithValue("?", TextBoxInsDesc.Text)
        ' Val reads only a period as the decimal separator, which is why the Core key handlers
        ' turn a comma into a period: "12.5" gives 12.5, while "12,5" would give 12.
        CMD.Parameters.AddWithValue("?", Val(TextBoxInsCoreH.Text))
        CMD.Parameters.AddWithValue("?", Val(TextBoxInsCoreW.Text))
        CMD.Parameters.AddWithValue("?", ComboBoxInsJoint.Text)
        CMD.Parameters.AddWithValue("?", Val(TextBoxInsAux1.Text))
        CMD.Parameters.AddWithValue("?", Val(TextBoxInsAux2.Text))
        CMD.Parameters.AddWithValue("?", Val(TextBoxInsAux3.Text))
        CMD.Parameters.AddWithValue("?", Val(TextBoxInsAux4.Text))
        CMD.ExecuteScalar()

        If TransDBA Is Nothing Then ConnDBA.Close()

    End Sub
    Private Sub TextBoxInsCod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxInsCod.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)

        ' Keys below code 48 are dropped unless they are backspace (8) or code 24, and keys above
        ' 57 are dropped too, so only the digits 0 to 9 get through; a dropped key becomes Chr(0).
        If x < 48 And x <> 24 And x <> 8 Then
            x = 0
        Else
            If x > 57 Then
                x = 0
            End If
        End If
        ' A zero is refused when the box is empty, so typing 0 first does nothing, while 1 then 0
        ' gives 10.
        If e.KeyChar = "0" And TextBoxInsCod.TextLength = 0 Then
            x = 0
        End If
        e.KeyChar = Chr(x)

    End Sub
    ''' <summary>
    ''' Same filter as the Codice box but without the leading-zero rule, so 0 is a valid Aux value.
    ''' </summary>
    Private Sub TextBoxInsAux1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxInsAux1.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)

        If x < 48 And x <> 24 And x <> 8 Then
            x = 0
        Else
            If x > 57 Then
                x = 0
            End If
        End If
        e.KeyChar = Chr(x)
    End Sub
    Private Sub TextBoxInsAux2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxInsAux2.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)

        If x < 48 And x <> 24 And x <> 8 Then
            x = 0
        Else
            If x > 57 Then
                x = 0
            End If
        End If
        e.KeyChar = Chr(x)
    End Sub
    Private Sub TextBoxInsAux3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxInsAux3.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)

        If x < 48 And x <> 24 And x <> 8 Then
            x = 0
        Else
            If x > 57 Then
                x = 0
            End If
        End If
        e.KeyChar = Chr(x)
    End Sub
    Private Sub TextBoxInsAux4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxInsAux4.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)

        If x < 48 And x <> 24 And x <> 8 Then
            x = 0
        Else
            If x > 57 Then
                x = 0
            End If
        End If
        e.KeyChar = Chr(x)
    End Sub
    Private Sub TextBoxInsCoreH_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxInsCoreH.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)

        ' Period and comma also pass this first check; the comma keeps code 44 until the next step
        ' turns it into 46, a period.
        If x < 48 And x <> 24 And x <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            x = 0
        Else
            If x > 57 Then
                x = 0
            End If
        End If
        If e.KeyChar = "," Then
            x = 46
        End If
        ' A decimal point is refused as the first character, and refused again once the text
        ' already holds a point.
        If TextBoxInsCoreH.TextLength = 0 And x = 46 Then
            x = 0
        End If
        If x = 46 And TextBoxInsCoreH.Text.IndexOf(".") > 0 Then
            x = 0
        End If
        ' Without a point the integer part stops at three characters: after "123" another digit
        ' becomes Chr(0) while "." still passes, and digits after the point are not limited.
        If TextBoxInsCoreH.TextLength > 2 And TextBoxInsCoreH.Text.IndexOf(".") <= 0 And x <> 46 And x <> 24 And x <> 8 Then
            x = 0
        End If
        e.KeyChar = Chr(x)
    End Sub
    Private Sub TextBoxInsCoreW_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxInsCoreW.KeyPress
        Dim x As Short
        x = Asc(e.KeyChar)

        If x < 48 And x <> 24 And x <> 8 And e.KeyChar <> "." And e.KeyChar <> "," Then
            x = 0
        Else
            If x > 57 Then
                x = 0
            End If
        End If
        If e.KeyChar = "," Then
            x = 46
        End If

        If TextBoxInsCoreW.TextLength = 0 And x = 46 Then
            x = 0
        End If
        If x = 46 And TextBoxInsCoreW.Text.IndexOf(".") > 0 Then
            x = 0
        End If
        If TextBoxInsCoreW.TextLength > 2 And TextBoxInsCoreW.Text.IndexOf(".") <= 0 And x <> 46 And x <> 24 And x <> 8 Then
            x = 0
        End If
        e.KeyChar = Chr(x)
    End Sub

    Private Sub ButtonSaveRecipt_Click(sender As Object, e As EventArgs) Handles ButtonSaveRecipt.Click

        ' The required fields are checked in order and the first empty one stops Save with a
        ' message, before the database is touched.
        If TextBoxInsCod.Text = "" Then
            MessageBox.Show("Compilare il campo Codice")
            Exit Sub
        End If

        If TextBoxInsDesc.Text = "" Then
            MessageBox.Show("Compilare il campo Descrizione")
            Exit Sub
        End If

        If TextBoxInsCoreH.Text = "" Then
            MessageBox.Show("Compilare il campo Core H")
            Exit Sub
        End If

        If TextBoxInsCoreW.Text = "" Then
            MessageBox.Show("Compilare il campo Core W")
            Exit Sub
        End If

        If ComboBoxInsJoint.Text = "" Then
            MessageBox.Show("Selezionare il tipo di giunto")
            Exit Sub
        End If

        If TextBoxInsAux1.Text = "" Then
            TextBoxInsAux1.Text = "0"
        End If

        If TextBoxInsAux2.Text = "" Then
            TextBoxInsAux2.Text = "0"
        End If

        If TextBoxInsAux3.Text = "" Then
            TextBoxInsAux3.Text = "0"
        End If

        If TextBoxInsAux4.Text = "" Then
            TextBoxInsAux4.Text = "0"
        End If
        ' Delete then insert makes Save an upsert keyed on Codice: an existing model is replaced,
        ' and a new code deletes nothing. Reversing the order would remove the row just inserted.
        ' Both run in one transaction, so an insert that fails keeps the model it would replace.
        ConnDBA.Open()
        TransDBA = ConnDBA.BeginTransaction()
        Try
            RecordDelete()
            RecordInsert()
            TransDBA.Commit()
        Finally
            ' TransDBA is cleared even when a command throws, so a later Delete opens its own
            ' connection; the exception still propagates and the grid is not refreshed.
            TransDBA = Nothing
            ConnDBA.Close()
        End Try
        UpdateDataGridMod()
    End Sub

    Private Sub ButtonDeleteRecipt_Click(sender As Object, e As EventArgs) Handles ButtonDeleteRecipt.Click
        If TextBoxInsCod.Text = "" Then
            MessageBox.Show("Compilare il campo Codice")
            Exit Sub
        End If

        ' Runs with no transaction, so RecordDelete opens and closes the connection itself; a code
        ' with no matching row deletes nothing and shows no message.
        RecordDelete()

        UpdateDataGridMod()
    End Sub

    Private Sub ButtonCloseFormRecipt_Click(sender As Object, e As EventArgs) Handles ButtonCloseFormRecipt.Click
        ' Yes calls Form1.CloseProcess and restarts the application, No just closes this form, and
        ' Cancel matches no case, leaving the form open.
        Select Case MsgBox("Per rendere effettive le modifiche occorre riavviare l'applicazione, vuoi farlo adesso?", MsgBoxStyle.YesNoCancel, "Chiusura Applicazione")
            Case MsgBoxResult.Yes
                Form1.CloseProcess()
                Application.Restart()

            Case MsgBoxResult.No
                Close()

        End Select

    End Sub

End Class
