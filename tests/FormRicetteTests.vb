Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports Xunit

''' <summary>
''' Drives the program's own forms as it joins them, on a fresh database made from the schema that
''' ships with the program, through the connection string DBA_Recipt and the stand-in in stubs/.
''' </summary>
Public Class FormRicetteTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own main
    ''' window and freshly made database.
    ''' </summary>
    Private ReadOnly Main As New Form1

    Public Sub New()
        ' Deleting the file first makes the schema script run on an empty database; File.Delete
        ' raises no error when the file is absent, as on a first run.
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Ricette.db"))
        Query(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Modelli.sql")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied to a list first because disposing one takes it out of
        ' Application.OpenForms, which would change the collection while it is walked.
        For Each form In Application.OpenForms.Cast(Of Form).ToList()
            form.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Each call opens its own connection from the program's connection string, so tests set up and
    ''' inspect rows apart from the form; a statement with no result set gives an empty table.
    ''' </summary>
    Private Shared Function Query(sql As String) As DataTable
        Using connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("DBA_Recipt").ConnectionString)
            connection.Open()
            Dim table As New DataTable
            table.Load(New SqliteCommand(sql, connection).ExecuteReader())
            Return table
        End Using
    End Function

    ''' <summary>
    ''' Opens FormRicette as the program does, from the main window's button.
    ''' </summary>
    Private Function OpenRicette() As Form
        Main.Show()
        Click(Main, "ButtonRicette")
        Return Application.OpenForms("FormRicette")
    End Function

    Private Shared Function Field(form As Form, name As String) As Control
        ' Controls finds only the form's direct children by Name, so a control moved into a
        ' container would give Nothing and the callers would fail.
        Return form.Controls(name)
    End Function

    Private Shared Sub Click(form As Form, name As String)
        CType(Field(form, name), Button).PerformClick()
    End Sub

    Private Shared Function GridCodes(form As Form) As Long()
        Return CType(Field(form, "DataGridViewMod"), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) CLng(r.Cells("Codice").Value)).ToArray()
    End Function

    Private Shared Sub Fill(form As Form, codice As String, descrizione As String)
        Field(form, "TextBoxInsCod").Text = codice
        Field(form, "TextBoxInsDesc").Text = descrizione
        Field(form, "TextBoxInsCoreH").Text = "12.5"
        Field(form, "TextBoxInsCoreW").Text = "30"
        Field(form, "ComboBoxInsJoint").Text = "BLOCK-P"
    End Sub

    ''' <summary>
    ''' Runs an action that opens a message box, answers it with the named button and returns the
    ''' message, or Nothing when no box opened.
    ''' </summary>
    Private Shared Function Answer(button As String, action As Action) As String
        Dim message As String = Nothing
        ' A Windows Forms timer ticks on the UI thread; the modal message box runs its own loop
        ' while action is blocked inside it, so the tick is handled then and can answer the box.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Return
                timer.Stop()
                message = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                ' The button is picked by its caption, so button must match it exactly, as "OK",
                ' "Cancel" or "No" below; First throws when none matches.
                box.Controls.OfType(Of Button).First(Function(b) b.Text = button).PerformClick()
            End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return message
    End Function

    ''' <summary>
    ''' Raises KeyPress on the box, as a key typed into it does, and returns the key let through.
    ''' </summary>
    Private Shared Function Press(box As Control, key As Char) As Char
        Dim e As New KeyPressEventArgs(key)
        ' OnKeyPress is protected, so it is reached by reflection; it raises the KeyPress handlers
        ' the form attached, which may change e.KeyChar.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
        Return e.KeyChar
    End Function

    Private Shared Sub TypeKeys(box As Control, keys As String)
        For Each key In keys
            Dim typed = Press(box, key)
            ' A key counts as refused only when a handler turns KeyChar into the null char;
            ' otherwise the returned char, possibly replaced by a handler, is appended at the end
            ' of Text.
            If typed <> vbNullChar Then box.Text &= typed
        Next
    End Sub

    <Fact>
    Public Sub StartButtonOpensTheOneFormRicette()
        OpenRicette()
        ' A second click must reuse the open form: Assert.Single fails if another FormRicette
        ' appeared.
        Click(Main, "ButtonRicette")
        Dim opened = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Name = "FormRicette")
        Assert.True(Assert.Single(opened).Visible)
    End Sub

    <Fact>
    Public Sub ListShowsModelsByCodiceWithEmptyFields()
        ' Rows go in as 15 then 3 but the grid must list 3 then 15, so models are ordered by
        ' Codice; each row gives nine values in Modelli's column order.
        Query("INSERT INTO Modelli VALUES (15,'b',1,2,'STD-L',0,0,0,0), (3,'a',1,2,'STD-R',0,0,0,0)")
        Dim form = OpenRicette()
        Assert.Equal({3L, 15L}, GridCodes(form))
        Dim joint = CType(Field(form, "ComboBoxInsJoint"), ComboBox)
        Assert.Equal(8, joint.Items.Count)
        Assert.Equal(-1, joint.SelectedIndex)
        For Each name In {"TextBoxInsCod", "TextBoxInsDesc", "TextBoxInsCoreH", "TextBoxInsCoreW"}
            Assert.Equal("", Field(form, name).Text)
        Next
        For Each name In {"TextBoxInsAux1", "TextBoxInsAux2", "TextBoxInsAux3", "TextBoxInsAux4"}
            Assert.Equal("0", Field(form, name).Text)
        Next
    End Sub

    <Fact>
    Public Sub SaveAddsThenReplacesModelWithEmptyAuxAsZero()
        Query("INSERT INTO Modelli VALUES (3,'a',1,2,'STD-R',1,1,1,1)")
        Dim form = OpenRicette()
        Fill(form, "7", "primo")
        ' Only Aux2 is emptied; Aux1, Aux3 and Aux4 keep the "0" the form opened with, so the
        ' saved row ends with four zeros.
        Field(form, "TextBoxInsAux2").Text = ""
        Click(form, "ButtonSaveRecipt")
        Assert.Equal("0", Field(form, "TextBoxInsAux2").Text)
        Assert.Equal({3L, 7L}, GridCodes(form))
        Fill(form, "7", "secondo")
        ' Saving Codice 7 again must replace that model, not add one, so the table keeps two rows
        ' and the grid is unchanged.
        Click(form, "ButtonSaveRecipt")
        Dim rows = Query("SELECT * FROM Modelli ORDER BY Codice").Rows
        Assert.Equal(2, rows.Count)
        ' SQLite reads integers back as Long and the core sizes as Double, so the typed 12.5 and
        ' 30 compare as 12.5 and 30.0.
        Assert.Equal({7L, "secondo", 12.5, 30.0, "BLOCK-P", 0L, 0L, 0L, 0L}, rows(1).ItemArray)
        Assert.Equal({3L, 7L}, GridCodes(form))
        ' The trigger stands for a column constraint that refuses an insert. The model that the
        ' insert would replace stays, and the next Save still works.
        Query("CREATE TRIGGER Vincolo BEFORE INSERT ON Modelli WHEN NEW.Descrizione = 'rifiutata' BEGIN SELECT RAISE(ABORT, 'vincolo'); END")
        Fill(form, "7", "rifiutata")
        Assert.ThrowsAny(Of Exception)(Sub() Click(form, "ButtonSaveRecipt"))
        Assert.Equal("secondo", Query("SELECT Descrizione FROM Modelli WHERE Codice = 7").Rows(0)(0))
        Fill(form, "7", "terzo")
        Click(form, "ButtonSaveRecipt")
        Assert.Equal("terzo", Query("SELECT Descrizione FROM Modelli WHERE Codice = 7").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub SaveRefusesEachEmptyRequiredField()
        Dim form = OpenRicette()
        For Each refusal In {("TextBoxInsCod", "Compilare il campo Codice"), ("TextBoxInsDesc", "Compilare il campo Descrizione"),
                             ("TextBoxInsCoreH", "Compilare il campo Core H"), ("TextBoxInsCoreW", "Compilare il campo Core W"),
                             ("ComboBoxInsJoint", "Selezionare il tipo di giunto")}
            ' Every field is refilled before one is cleared, so each pass leaves exactly one
            ' required field empty and checks its own message.
            Fill(form, "7", "primo")
            ' Under Mono only Nothing clears a DropDownList; in a text box it gives "".
            Field(form, refusal.Item1).Text = Nothing
            Assert.Equal(refusal.Item2, Answer("OK", Sub() Click(form, "ButtonSaveRecipt")))
        Next
        Assert.Equal(0, Query("SELECT * FROM Modelli").Rows.Count)
    End Sub

    <Fact>
    Public Sub DeleteRemovesModelAndRefusesEmptyCodice()
        Query("INSERT INTO Modelli VALUES (3,'a',1,2,'STD-R',0,0,0,0), (7,'b',1,2,'STD-L',0,0,0,0)")
        Dim form = OpenRicette()
        Field(form, "TextBoxInsCod").Text = "7"
        Click(form, "ButtonDeleteRecipt")
        Assert.Equal({3L}, GridCodes(form))
        Field(form, "TextBoxInsCod").Text = ""
        Assert.Equal("Compilare il campo Codice", Answer("OK", Sub() Click(form, "ButtonDeleteRecipt")))
        Assert.Equal(1, Query("SELECT * FROM Modelli").Rows.Count)
    End Sub

    <Fact>
    Public Sub CodiceTakesDigitsWithoutLeadingZero()
        Dim codice = Field(OpenRicette(), "TextBoxInsCod")
        ' Trace: the first "0" is refused as a leading zero, "a" and "." as non-digits, "1" is
        ' kept, then the last "0" is kept because it no longer leads, giving "10".
        TypeKeys(codice, "0a1.0")
        Assert.Equal("10", codice.Text)
        Assert.Equal(ChrW(8), Press(codice, ChrW(8)))
        Assert.Equal(ChrW(24), Press(codice, ChrW(24)))
    End Sub

    <Fact>
    Public Sub AuxTakesDigitsOnly()
        Dim form = OpenRicette()
        For Each name In {"TextBoxInsAux1", "TextBoxInsAux2", "TextBoxInsAux3", "TextBoxInsAux4"}
            Field(form, name).Text = ""
            ' Unlike Codice, a leading "0" is kept here, while "a" and "," are refused, giving
            ' "05".
            TypeKeys(Field(form, name), "0a,5")
            Assert.Equal("05", Field(form, name).Text)
        Next
    End Sub

    <Fact>
    Public Sub CoreTakesOneSeparatorAfterAtMostThreeDigits()
        Dim form = OpenRicette()
        For Each name In {"TextBoxInsCoreH", "TextBoxInsCoreW"}
            ' Trace: the leading "." and "a" are refused, "1", "2" and "3" kept, "4" refused as a
            ' fourth digit, "," comes back as ".", "5" kept, and the final "." refused as a second
            ' separator, giving "123.5".
            TypeKeys(Field(form, name), ".a1234,5.")
            Assert.Equal("123.5", Field(form, name).Text)
        Next
    End Sub

    <Fact>
    Public Sub CloseWithCancelKeepsFormAndWithNoClosesOnlyIt()
        Dim form = OpenRicette()
        Assert.StartsWith("Per rendere effettive", Answer("Cancel", Sub() Click(form, "ButtonCloseFormRecipt")))
        Assert.True(form.Visible)
        Answer("No", Sub() Click(form, "ButtonCloseFormRecipt"))
        Assert.True(form.IsDisposed)
        Assert.True(Main.Visible)
    End Sub

End Class
