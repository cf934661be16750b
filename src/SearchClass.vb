' Runs substring searches against the player table over MySQL and shows the matching rows in a
' caller's DataGridView. It also loads one stored picture into a picture box. Each search method
' builds its SELECT text from connType or form state and opens its own connection from the string
' given to the constructor. It fills a DataSet, keeps the table in the shared mDataView, and has
' DataGridViewFormat rebuild the grid's columns before binding that view. Row counts and error
' text go back through ByRef arguments rather than exceptions, while LoadMyPic uses the shared
' SQLconn and reports through message boxes.
Imports MySql.Data.MySqlClient
Public Class SearchClass
    Inherits ObjectDisposeClass

    ''' <summary>
    ''' Holds the table from the most recent successful fill. Each search replaces it and binds it
    ''' as the grid's DataSource, so the grid keeps showing it after the DataSet leaves its Using
    ''' block.
    ''' </summary>
    Dim mDataView As DataView
    ''' <summary>
    ''' Set only by the one-argument constructor. Every grid search opens a fresh connection with
    ''' it; LoadMyPic does not use it.
    ''' </summary>
    Dim mMySQLConnectionString As String

    ''' <summary>
    ''' Picks one of eight query texts. The outer test decides whether street and city are selected.
    ''' The inner test adds OR terms for whichever of the email and home-number boxes is non-blank.
    ''' The name term is always present.
    ''' </summary>
    Public Sub ExistingSearching(ByRef pDataGridViewControl As DataGridView, _
                                 ByRef pRecordCountInt32 As Int32, _
                                 ByRef pErrorMessageString As String)


        Dim Sqlqy As String
        Dim CnType As Short

        ' VB's And evaluates both operands, so IsConnectionAvailable() runs even when
        ' UserFileLogged is False.
        If UserFileLogged And IsConnectionAvailable() Then
            CnType = 4
            ' Example: email "a@b" with a blank home number skips this branch and takes the next,
            ' giving WHERE name LIKE '%<name>%' OR Email LIKE '%a@b%'.
            If Not Trim(SQLbase.txtEmail.Text) = "" And Not Trim(SQLbase.txtHomeN.Text) = "" Then
                Sqlqy = "SELECT " + TablePlayer + ".id," + TablePlayer + _
                                  ".name," + TablePlayer + ".nickname," + TablePlayer + _
                                  ".street," + TablePlayer + ".city," + TablePlayer + _
                                  ".state," + TablePlayer + ".male," + TablePlayer + _
                                  ".female FROM " + TablePlayer + " WHERE " + _
                                  TablePlayer + ".name LIKE CONCAT('%',@Name,'%')" + _
                                  " or " + TablePlayer + _
                                  ".Email LIKE CONCAT('%',@Email,'%') or " + TablePlayer + ".HomeNumber LIKE CONCAT('%',@HomeN,'%')"

            ElseIf Not Trim(SQLbase.txtEmail.Text) = "" Then
                Sqlqy = "SELECT " + TablePlayer + ".id," + TablePlayer + _
                                   ".name," + TablePlayer + ".nickname," + TablePlayer + _
                                   ".street," + TablePlayer + ".city," + TablePlayer + _
                                   ".state," + TablePlayer + ".male," + TablePlayer + _
                                   ".female FROM " + TablePlayer + " WHERE " + _
                                   TablePlayer + ".name LIKE CONCAT('%',@Name,'%')" + _
                                   " or " + TablePlayer + ".Email LIKE CONCAT('%',@Email,'%')"

            ElseIf Not Trim(SQLbase.txtHomeN.Text) = "" Then
                Sqlqy = "SELECT " + TablePlayer + ".id," + TablePlayer + _
                                  ".name," + TablePlayer + ".nickname," + TablePlayer + _
                                  ".street," + TablePlayer + ".city," + TablePlayer + _
                                  ".state," + TablePlayer + ".male," + TablePlayer + _
                                  ".female FROM " + TablePlayer + " WHERE " + _
                                  TablePlayer + ".name LIKE CONCAT('%',@Name,'%') or " + TablePlayer + ".HomeNumber LIKE CONCAT('%',@HomeN,'%')"

            Else
                Sqlqy = "SELECT " + TablePlayer + ".id," + TablePlayer + _
                                  ".name," + TablePlayer + ".nickname," + TablePlayer + _
                                  ".street," + TablePlayer + ".city," + TablePlayer + _
                                  ".state," + TablePlayer + ".male," + TablePlayer + _
                                  ".female FROM " + TablePlayer + " WHERE " + _
                                  TablePlayer + ".name LIKE CONCAT('%',@Name,'%')"

            End If
        Else
            ' This side selects the same rows but drops street and city, leaving six columns. It
            ' then repeats the same four-way choice on the email and home-number boxes.
            CnType = 2
            If Not Trim(SQLbase.txtEmail.Text) = "" And Not Trim(SQLbase.txtHomeN.Text) = "" Then
                Sqlqy = "SELECT " + TablePlayer + ".id," + TablePlayer + _
                                  ".name," + TablePlayer + ".nickname," + TablePlayer + _
                                  ".state," + TablePlayer + ".male," + TablePlayer + _
                                  ".female FROM " + TablePlayer + " WHERE " + _
                                  TablePlayer + ".name LIKE CONCAT('%',@Name,'%')" + _
                                  " or " + TablePlayer + _
                                  ".Email LIKE CONCAT('%',@Email,'%') or " + TablePlayer + ".HomeNumber LIKE CONCAT('%',@HomeN,'%')"

            ElseIf Not Trim(SQLbase.txtEmail.Text) = "" Then
                Sqlqy = "SELECT " + TablePlayer + ".id," + TablePlayer + _
                                   ".name," + TablePlayer + ".nickname," + TablePlayer + _
                                   ".state," + TablePlayer + ".male," + TablePlayer + _
                                   ".female FROM " + TablePlayer + " WHERE " + _
                                   TablePlayer + ".name LIKE CONCAT('%',@Name,'%')" + _
                                   " or " + TablePlayer + ".Email LIKE CONCAT('%',@Email,'%')"

            ElseIf Not Trim(SQLbase.txtHomeN.Text) = "" Then
                Sqlqy = "SELECT " + TablePlayer + ".id," + TablePlayer + _
                                   ".name," + TablePlayer + ".nickname," + TablePlayer + _
                                   ".state," + TablePlayer + ".male," + TablePlayer + _
                                   ".female FROM " + TablePlayer + " WHERE " + _
                                   TablePlayer + ".name LIKE CONCAT('%',@Name,'%') or " + _
                                   TablePlayer + ".HomeNumber LIKE CONCAT('%',@HomeN,'%')"

            Else
                Sqlqy = "SELECT " + TablePlayer + ".id," + TablePlayer + _
                                   ".name," + TablePlayer + ".nickname," + TablePlayer + _
                                   ".state," + TablePlayer + ".male," + TablePlayer + _
                                   ".female FROM " + TablePlayer + " WHERE " + _
                                   TablePlayer + ".name LIKE CONCAT('%',@Name,'%')"

            End If
        End If

        ' Only the name goes through Pool.GetEnd after trimming; email and home number are bound
        ' just trimmed. A blank name becomes CONCAT('%','','%') = '%%', which matches every
        ' non-null name.
        Dim NameText As String = Pool.GetEnd(Trim(SQLbase.txtName.Text))

        Dim Cm As New MySqlParameter
        Try


            Using cnn As New MySqlConnection(mMySQLConnectionString)
                cnn.Open()

                Using cmd As New MySqlCommand
                    With cmd
                        .Connection = cnn
                        .CommandType = CommandType.Text
                        .CommandText = Sqlqy
                        ' All three parameters are bound whichever branch built the text; terms
                        ' missing from the chosen text simply never reference them.
                        .Parameters.AddWithValue("@Name", NameText)
                        .Parameters.AddWithValue("@Email", Trim(SQLbase.txtEmail.Text))
                        .Parameters.AddWithValue("@HomeN", Trim(SQLbase.txtHomeN.Text))
                    End With


                    Using da As New MySqlDataAdapter(cmd)
                        Using ds As New DataSet
                            ds.Clear()

                            ' The table is filled under the name TablePlayer so the lookup below
                            ' can find it by the same key.
                            da.Fill(ds, TablePlayer)

                            mDataView = New DataView
                            mDataView.Table = ds.Tables(TablePlayer)

                            ' The count is written only after a successful fill; if anything
                            ' earlier throws, the caller's variable keeps its previous value.
                            pRecordCountInt32 = mDataView.Count

                        End Using

                    End Using

                End Using

                ' With no rows the method returns before formatting or binding, so the grid keeps
                ' its earlier columns and data and the error message stays untouched.
                If Not pRecordCountInt32 > 0 Then

                    Exit Sub
                End If

                ' onSQL acts as a once-only latch: the first search that returns rows sets it and
                ' calls SQLbase.loadme(0, False), and later searches skip that call.
                If Not onSQL Then
                    onSQL = True
                    SQLbase.loadme(0, False)

                End If

                ' The columns are rebuilt before DataSource is assigned so the hand-made columns
                ' exist when the view is bound.
                DataGridViewFormat(pDataGridViewControl)

                With pDataGridViewControl
                    .DataSource = mDataView
                    .AutoResizeRows()
                End With

            End Using

        Catch ex As Exception
            ' Only the exception's message reaches the caller. Finally still runs after this Exit
            ' Sub.
            pErrorMessageString = ex.Message
            Exit Sub
        Finally
            If Not IsNothing(Cm) Then
                Cm = Nothing
            End If
        End Try

    End Sub

    ''' <summary>
    ''' The radName option decides whether the caller's text is matched against name or NickName.
    ''' connType 4 adds street and city to the selected columns, and connType 2 omits them.
    ''' </summary>
    Public Sub DataLoadingSearching(ByRef pDataGridViewControl As DataGridView, _
                                    ByRef pRecordCountInt32 As Int32, _
                                    ByVal pContactNameString As String, _
                                    ByRef pErrorMessageString As String)

        Dim Sqlqy As String

        If SQLbase.radName.Checked Then
            If connType = 4 Then
                Sqlqy = "SELECT " + TablePlayer + ".id," + _
                        TablePlayer + ".name," + TablePlayer + _
                        ".nickname," + TablePlayer + ".street," + _
                        TablePlayer + ".city," + TablePlayer + _
                        ".state," + TablePlayer + ".League," + _
                        TablePlayer + ".male," + TablePlayer + _
                        ".female FROM " + TablePlayer + " WHERE " + _
                        TablePlayer + ".name LIKE CONCAT('%',@Contact,'%') "

            ElseIf connType = 2 Then
                Sqlqy = "SELECT " + TablePlayer + ".id," + _
                        TablePlayer + ".name," + TablePlayer + _
                        ".nickname," + TablePlayer + ".state," + _
                        TablePlayer + ".League," + TablePlayer + _
                        ".male," + TablePlayer + ".female FROM " + _
                        TablePlayer + " WHERE " + TablePlayer + _
                        ".Name LIKE CONCAT('%',@Contact,'%') "
            End If

        Else
            If connType = 4 Then
                Sqlqy = "SELECT " + TablePlayer + ".id," + _
                    TablePlayer + ".name," + TablePlayer + _
                    ".nickname," + TablePlayer + ".street," + _
                    TablePlayer + ".city," + TablePlayer + _
                    ".state," + TablePlayer + ".League," + _
                    TablePlayer + ".male," + TablePlayer + _
                    ".female FROM " + TablePlayer + " WHERE " + _
                    TablePlayer + ".NickName LIKE CONCAT('%',@Contact,'%') "

            ElseIf connType = 2 Then
                Sqlqy = "SELECT " + TablePlayer + ".id," + _
                        TablePlayer + ".name," + TablePlayer + _
                        ".nickname," + TablePlayer + ".state," + _
                        TablePlayer + ".League," + TablePlayer + _
                        ".male," + TablePlayer + ".female FROM " + _
                        TablePlayer + " WHERE " + TablePlayer + _
                        ".NickName LIKE CONCAT('%',@Contact,'%') "
            End If
        End If

        Dim cm As New MySqlParameter
        Try


            Using cnn As New MySqlConnection(mMySQLConnectionString)
                cnn.Open()

                Using cmd As New MySqlCommand
                    With cmd
                        .Connection = cnn
                        .CommandType = CommandType.Text
                        .CommandText = Sqlqy
                        ' A Nothing argument becomes "", so the pattern is '%%' and every non-null
                        ' name or nickname matches.
                        .Parameters.AddWithValue("@Contact", If(pContactNameString, ""))
                    End With



                    Using da As New MySqlDataAdapter(cmd)
                        Using ds As New DataSet
                            ds.Clear()

                            da.Fill(ds, TablePlayer)
                            mDataView = New DataView
                            mDataView.Table = ds.Tables(TablePlayer)

                            ' Unlike ExistingSearching, there is no zero-row exit here: an empty
                            ' result still rebuilds the columns and binds an empty view.
                            pRecordCountInt32 = mDataView.Count

                        End Using
                    End Using

                End Using

                DataGridViewFormat(pDataGridViewControl)

                With pDataGridViewControl
                    .DataSource = mDataView
                    .AutoResizeRows()
                End With

            End Using

        Catch ex As Exception
            pErrorMessageString = ex.Message
            Exit Sub
        Finally
            If Not IsNothing(cm) Then
                cm = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reads PicName, PicSize and Picture for a fixed id over the shared SQLconn. It decodes the
    ''' first row's Picture bytes into SQLdata.picPLay and reports success or failure in a message
    ''' box instead of through arguments.
    ''' </summary>
    Public Sub LoadMyPic()
        Dim SQlcommand As New MySqlCommand
        Dim Selectquery As String = "SELECT PicName, PicSize, Picture FROM " + TablePlayer + " WHERE id = " + Chr(34) + "8" + Chr(34)


        Try
            ' The shared connection is prepared first because the command is attached to SQLconn
            ' rather than to a connection opened here.
            MySQLADOConnectionConnect()

            SQlcommand.Connection = SQLconn

            SQlcommand.CommandText = Selectquery

            Using reader As MySqlDataReader = _
            SQlcommand.ExecuteReader()

            ' An empty result throws, and the Catch below turns that into the error message box,
            ' so nothing is assigned to the picture box.
            If Not reader.HasRows Then
                Throw New System.Exception("There are no BLOBs to save")
            End If

            ' Only the first row is read; any further rows with the same id are ignored.
            reader.Read()

            ' Declare variables for working with the BLOB data.

            Dim fileSize As UInt32
            Dim rawData() As Byte


            ' Passing Nothing as the buffer makes GetBytes return the field's total length without
            ' copying. For example, a 2048-byte picture gives fileSize 2048.
            fileSize = CType(reader.GetBytes(reader.GetOrdinal("Picture"), 0, Nothing, 0, 0), UInt32)

            ' VB array bounds are inclusive, so the upper bound is fileSize - 1 to allocate exactly
            ' fileSize bytes.
            ReDim rawData(CInt(fileSize) - 1)

            ' The second call copies the whole field from offset 0 into the array just sized for
            ' it.
            reader.GetBytes(reader.GetOrdinal("Picture"), 0, rawData, 0, CType(fileSize, Integer))

            ' A zero-length field gives an empty array here, and Image.FromStream then throws into
            ' the Catch below.
            Dim mstream As New System.IO.MemoryStream(rawData)
            Dim bm As Bitmap
            ' The decoded image is copied into a new Bitmap, so the picture box does not depend on
            ' img, which is disposed at End Using.
            Using img As System.Drawing.Image = System.Drawing.Image.FromStream(mstream)
                bm = New Bitmap(img)
            End Using
            SQLdata.picPLay.Image = bm
            MessageBox.Show("Picture successfully loaded!", "Success!", MessageBoxButtons.OK, MessageBoxIcon.Information)


            reader.Close()
            End Using

        Catch ex As Exception
            MessageBox.Show("There was an error: " + ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' Lists players whose Places text contains the session user or whose owner equals it, sorted
    ''' by name. For example, SessionUser "bob" matches Places "amy,bob" and owner "bob", but owner
    ''' "bobby" matches only through Places. Any connType other than 4 gets the shorter select
    ''' without street and city.
    ''' </summary>
    Public Sub DataLoading_DynamicSQL(ByRef pDataGridViewControl As DataGridView, _
                                      ByRef pRecordCountInt32 As Int32, _
                                      ByRef pErrorMessageString As String)
        Dim Sqlqy As String = ""

        Try

            If (connType = 4) Then
                Sqlqy = "SELECT " + TablePlayer + ".id," + _
                TablePlayer + ".name," + TablePlayer + _
                ".nickname," + TablePlayer + ".street," + _
                TablePlayer + ".city," + TablePlayer + _
                ".state," + TablePlayer + ".League," + _
                TablePlayer + ".male," + TablePlayer + _
                ".female FROM " + TablePlayer + " WHERE " + _
                TablePlayer + ".Places LIKE CONCAT('%',@User,'%') or " + _
                TablePlayer + ".owner=@User" + _
                " ORDER BY " + TablePlayer + ".name"

            Else
                Sqlqy = "SELECT " + TablePlayer + ".id," + _
                                    TablePlayer + ".name," + TablePlayer + ".nickname," + _
                                    TablePlayer + ".state," + TablePlayer + ".League," + _
                                    TablePlayer + ".male," + TablePlayer + ".female " + _
                                    "FROM " + TablePlayer + " WHERE " + TablePlayer + _
                                    ".Places LIKE CONCAT('%',@User,'%') or " + TablePlayer + _
                                    ".owner=@User ORDER BY " + TablePlayer + ".name"

            End If


            Using cnn As New MySqlConnection(mMySQLConnectionString)
                cnn.Open()

                Using cmd As New MySqlCommand
                    With cmd
                        .Connection = cnn
                        .CommandType = CommandType.Text
                        .CommandText = Sqlqy
                        ' The single @User parameter feeds both the LIKE term and the equality
                        ' term.
                        .Parameters.AddWithValue("@User", SessionUser)
                    End With

                    Using da As New MySqlDataAdapter(cmd)
                        Using ds As New DataSet
                            ds.Clear()

                            da.Fill(ds, TablePlayer)

                            mDataView = New DataView
                            mDataView.Table = ds.Tables(TablePlayer)

                            pRecordCountInt32 = mDataView.Count

                        End Using
                    End Using
                End Using
            End Using

            ' Formatting and binding sit outside the connection's Using block, so the connection
            ' is already closed when the grid is bound.
            DataGridViewFormat(pDataGridViewControl)

            With pDataGridViewControl
                .DataSource = mDataView
                .AutoResizeRows()
            End With

            ' After binding, the id label is reset to "-1" and the selection cleared, so no row
            ' appears chosen after a reload.
            SQLdata.lblIDgrid.Text = "-1"
            pDataGridViewControl.ClearSelection()

        Catch ex As Exception
            pErrorMessageString = ex.Message
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid's columns by hand, each tied to a result field through DataPropertyName.
    ''' Both the styling and the source of the street and city columns depend on connType.
    ''' </summary>
    Private Sub DataGridViewFormat(ByRef pDataGridViewControl As DataGridView)

        With pDataGridViewControl

            ' The alternating row color shows the connType: light gray for 4 and light pink
            ' otherwise.
            If connType = 4 Then
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Else
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightPink
            End If

            ' The grid is made read-only with single full-row selection, and users cannot add,
            ' delete or reorder rows.
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AllowUserToOrderColumns = False
            .AllowUserToDeleteRows = False
            .AllowUserToAddRows = False
            .ReadOnly = True
            .MultiSelect = False

            ' Clearing first keeps repeated searches from stacking duplicate columns.
            .Columns.Clear()

            Dim Col1 As New DataGridViewTextBoxColumn
            With Col1
                .DataPropertyName = "id"
                .Name = "id"
                .HeaderText = "ID"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 35
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                ' ID and the two checkbox columns cannot be sorted; the text columns use Automatic
                ' sorting, which sorts the bound DataView when a header is clicked.
                .SortMode = DataGridViewColumnSortMode.NotSortable

            End With
            .Columns.Add(Col1)
            Col1.Visible = True
            Dim Col2 As New DataGridViewTextBoxColumn
            With Col2
                .DataPropertyName = "Name"
                .Name = "Name"
                .HeaderText = "Player Name"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 118
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic

            End With
            .Columns.Add(Col2)

            Dim Col3 As New DataGridViewTextBoxColumn
            With Col3
                .DataPropertyName = "Nickname"
                .Name = "NickName"
                .HeaderText = "Alias"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 78

                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic

            End With

            .Columns.Add(Col3)

            Dim Col4 As New DataGridViewTextBoxColumn
            With Col4
                ' With connType 4 the Address column shows street on white. Otherwise it binds to
                ' "Offline" and is tinted pink like the alternating rows.
                If connType = 4 Then
                    .DataPropertyName = "Street"
                    .DefaultCellStyle.BackColor = Color.White
                Else
                    .DefaultCellStyle.BackColor = Color.LightPink
                    .DataPropertyName = "Offline"
                End If
                .Name = "Street"
                .HeaderText = "Address"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 121
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic

            End With

            .Columns.Add(Col4)

            Dim Col5 As New DataGridViewTextBoxColumn
            With Col5
                ' Same rule as the Address column: City is bound only for connType 4, and
                ' otherwise it binds to "Offline" with a pink background.
                If connType = 4 Then

                    .DataPropertyName = "City"
                    .DefaultCellStyle.BackColor = Color.White
                Else
                    .DefaultCellStyle.BackColor = Color.LightPink
                    .DataPropertyName = "Offline"
                End If
                .Name = "City"
                .HeaderText = "City"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 88
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic

            End With

            .Columns.Add(Col5)

            Dim Col6 As New DataGridViewTextBoxColumn
            With Col6

                .DataPropertyName = "State"

                .Name = "State"
                .HeaderText = "State"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 68
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic

            End With

            .Columns.Add(Col6)

            Dim Col11 As New DataGridViewTextBoxColumn
            With Col11

                .DataPropertyName = "League"

                .Name = "League"
                .HeaderText = "Lg"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                .Width = 35
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .SortMode = DataGridViewColumnSortMode.Automatic

            End With
            .Columns.Add(Col11)


            Dim Col8 As New DataGridViewCheckBoxColumn
            With Col8
                .DataPropertyName = "male"
                .Name = "male"
                .HeaderText = "Male"
                .ThreeState = False
                ' TrueValue 1 and FalseValue 0 map the integer male and female fields to checked
                ' and unchecked boxes. ThreeState False means a cell is never shown as
                ' indeterminate.
                .TrueValue = 1
                .FalseValue = 0
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            .Columns.Add(Col8)

            Dim Col9 As New DataGridViewCheckBoxColumn
            With Col9
                .DataPropertyName = "female"
                .Name = "female"
                .HeaderText = "Fem."
                .ThreeState = False
                .TrueValue = 1
                .FalseValue = 0
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.ColumnHeader
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .SortMode = DataGridViewColumnSortMode.NotSortable
            End With
            .Columns.Add(Col9)

        End With

    End Sub


    ''' <summary>
    ''' Stores the connection string that every grid search uses to open its own connection.
    ''' </summary>
    Public Sub New(ByVal pMySQLConnectionString As String)
        MyBase.New()

        mMySQLConnectionString = pMySQLConnectionString

    End Sub

    ''' <summary>
    ''' Leaves mMySQLConnectionString as Nothing; only LoadMyPic, which goes through SQLconn, does
    ''' not read it.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub


End Class
