Imports Caja
Imports System.Data.OleDb
Imports System.IO
Imports Microsoft.VisualBasic.CompilerServices

Namespace Global.App
    Partial Module SalesGlobals
        Public DbConnection As OleDbConnection
        ''' <summary>
        ''' Module-wide connection wrapper. GetFirstQuota, GetSecondQuota, InitializeViewer,
        ''' QueryRecordId, LoadReportByPeriod and the check and mark routines below use this field
        ''' instead of a parameter. It therefore has to be assigned before LoadSessionSettings runs,
        ''' and those routines can reach a different connection than the db argument a caller passes
        ''' in.
        ''' </summary>
        Public Database As Utilidades.ConexionBD
        ''' <summary>
        ''' LoadPanelItems asks this object for each employee's shared commission, so it must be set
        ''' before panel items are built.
        ''' </summary>
        Public Sale As Caja.Venta
        ''' <summary>
        ''' Handed unchanged to both agenda forms opened by OpenAgendaForm.
        ''' </summary>
        Public Resizer As Utilidades.Redimensionar
        Public InitialVariables As New Utilidades.VariablesIniciales
        ''' <summary>
        ''' UserCode and UserName are concatenated directly, with nothing between them, into the
        ''' per-user queries of LoadSessionSettings and InitializeViewer.
        ''' </summary>
        Public UserCode As String
        Public UserName As String
        ''' <summary>
        ''' Passed, together with the user fields, to the agenda forms.
        ''' </summary>
        Public BranchCode As String
        Public ClientTag As String
        ''' <summary>
        ''' IsRecordEligible compares this by equality, while HidePanelIfCompany calls Contains on
        ''' it, so that routine needs a value that is not Nothing.
        ''' </summary>
        Public UserRole As String
        Public Languages As Utilidades.Idiomas
        Public SecondaryConnection As OleDbConnection
        ''' <summary>
        ''' InitializeViewer creates this only when a viewer row exists and the constructor
        ''' succeeds. If construction throws, the field keeps whatever instance it held before.
        ''' </summary>
        Public Viewer As Visor.utVisor
        Private Theme As Utilidades.Colorear
        ''' <summary>
        ''' TillType and AgendaMode come from the settings row, with a numeric fallback when the
        ''' column is null. AgendaMode picks the form in OpenAgendaForm.
        ''' </summary>
        Public TillType As Integer
        ''' <summary>
        ''' Fields with initializers hold these starting values until LoadSessionSettings or
        ''' LoadCustomerFlags overwrites them. A field whose query finds no row keeps its current
        ''' value.
        ''' </summary>
        Public AppTitle As String = StringTable.GetString(6678)
        Public AgendaMode As Integer
        ''' <summary>
        ''' LoadSessionSettings overwrites this from the settings row. It is then forced to a fixed
        ''' value when the licence type reported by the utilities object matches a constant.
        ''' </summary>
        Public IsLicensed As Boolean = NumericConstants.GetInt32(40164) <> 0
        Public ShowInventory As Boolean = NumericConstants.GetInt32(40168) <> 0
        Public AllowDiscount As Boolean
        Public HideTaxes As Boolean
        Public ShowPrices As Boolean
        Public DefaultRate As Long = NumericConstants.GetInt32(40172)
        Public MinimumAmount As Long = NumericConstants.GetInt32(40176)
        ''' <summary>
        ''' RoundTotals, like AllowDiscount, ShowPrices, ManualDate and UseBarcode, is read straight
        ''' from the settings row, with a constant fallback when the column is null.
        ''' </summary>
        Public RoundTotals As Boolean
        ''' <summary>
        ''' Set, together with the private document id, from the row matched by the code passed to
        ''' LoadSessionSettings.
        ''' </summary>
        Public LastDocumentCode As String
        ''' <summary>
        ''' optionFlag and optionText are written by LoadSessionSettings from the options row.
        ''' optionText falls back to a table string when its column is null.
        ''' </summary>
        Private optionFlag As Boolean
        Private optionText As String
        Public TaxPercent As Integer = NumericConstants.GetInt32(40180)
        ''' <summary>
        ''' LoadCustomerFlags resets this to a constant and then sets it according to the customer
        ''' row. FillAgendaGrid branches on it, and InsertDetailRows forwards it with each insert.
        ''' </summary>
        Public UseRemoteSync As Boolean = NumericConstants.GetInt32(40184) <> 0
        ''' <summary>
        ''' Text taken from the customer row by LoadCustomerFlags. It is forwarded to every local
        ''' insert and update in this module. When it is non-empty, LoadReportByPeriod switches to
        ''' query variants that splice it into the SQL.
        ''' </summary>
        Public Comment As String = ""
        ''' <summary>
        ''' Replaced by the id column of the document row when LoadSessionSettings finds one for the
        ''' given code.
        ''' </summary>
        Private documentId As Long = NumericConstants.GetInt32(40188)
        Private documentPrefix As String = ""
        Private sessionFlag As Boolean = NumericConstants.GetInt32(40192) <> 0
        Public ManualDate As Boolean
        ''' <summary>
        ''' Filled by ReadDefaultSeriesCode during LoadSessionSettings; that call may also write a
        ''' default back to the database.
        ''' </summary>
        Public DefaultSeriesCode As String
        Public UseBarcode As Boolean = NumericConstants.GetInt32(40196) <> 0
        ''' <summary>
        ''' Result of InitializeViewer. ViewerTitle and ViewerConnection are filled by the same call
        ''' and are empty strings when their columns are null.
        ''' </summary>
        Public ViewerEnabled As Boolean
        Public ViewerTitle As String
        Public ViewerConnection As String
        ''' <summary>
        ''' GetStatusColor maps 0 to 3 onto StatusColorNone, One, Two and Three. These Color fields
        ''' start as Color.Empty, which BuildPanelObject turns into a transparent button when it
        ''' arrives as the button color.
        ''' </summary>
        Public StatusColorNone As Color
        Public ButtonBackColor As Color
        Public StatusColorTwo As Color
        Public StatusColorThree As Color
        ''' <summary>
        ''' LoadPanelItems passes LabelFontColor as the frame color and ButtonFontColor as both the
        ''' label and the button text color of each panel object.
        ''' </summary>
        Public LabelFontColor As Color
        Public ButtonFontColor As Color
        Public AccentColor As Color
        Public HighlightColor As Color
        Public StatusColorOne As Color
        Public BorderColor As Color
        Public PanelItems As List(Of Object)
        Public MaxRowsPerPage As Integer = NumericConstants.GetInt32(40200)
        ''' <summary>
        ''' SellerNote, ReceiptNumber, CompanyName and CompanyAddress come from the second row
        ''' matched by the code in LoadSessionSettings.
        ''' </summary>
        Public SellerNote As String = ""
        Public ReceiptNumber As Integer = NumericConstants.GetInt32(40204)
        Public AutoPrintTicket As Boolean = NumericConstants.GetInt32(40208) <> 0
        Public AutoOpenDrawer As Boolean = NumericConstants.GetInt32(40212) <> 0
        Public CompanyName As String = ""
        Public CompanyAddress As String = ""
        ''' <summary>
        ''' FirstQuota and SecondQuota are set by GetFirstQuota and GetSecondQuota near the end of
        ''' LoadSessionSettings.
        ''' </summary>
        Public FirstQuota As Integer
        Public SecondQuota As Integer
        Public CurrentSection As String

        ''' <summary>
        ''' Public Const strings. Their values are compiled into the code that uses them, so
        ''' changing one means rebuilding its callers.
        ''' </summary>
        Public Const CodeSingle As String = "S"
        Public Const CodePair As String = "P"
        Public Const CodeFixed As String = "F"
        Public Const CodePspa As String = "PSPA"
        Public Const CodeBase As String = "B"
        Public Const CodeBaseFixed As String = "BF"
        Public Const CodeCompound As String = "CB"
        Public Const CodeCompoundFixed As String = "CBF"
        Public Const CodeSingleFixed As String = "SF"
        Public Const CodeCompoundSingleFixed As String = "CSF"
        Public Const CodeCompoundPspa As String = "CPSPA"
        Public Const CodeTransfer As String = "TR"

        Public DefaultPrinter As String = StringTable.GetString(23572)

        Public Const InvoiceType As String = "FACTURA"
        Public Const ReceiptType As String = "BOLETA"

        ''' <summary>
        ''' LoadSessionSettings assigns HasAuditTrail and HasRemoteAccess only inside a matching
        ''' branch. When that branch is not taken, they keep this starting value or a value set by
        ''' an earlier load.
        ''' </summary>
        Public HasAuditTrail As Boolean = NumericConstants.GetInt32(40216) <> 0
        Public HasRemoteAccess As Boolean = NumericConstants.GetInt32(40220) <> 0

        ''' <summary>
        ''' Reads the first row of a credentials query from a separate data source under the
        ''' application's startup folder. Both ByRef outputs are cleared first, so they come back
        ''' empty when the query has no rows. The connection belongs to this call and is closed in
        ''' Finally, even if the query throws. If Open itself fails, the exception propagates before
        ''' the Try block.
        ''' </summary>
        Public Sub ReadUserCredentials(ByRef strVariable2 As String, ByRef strVariable1 As String)
            strVariable2 = ""
            strVariable1 = ""
            ' The connection string is two table strings placed around Application.StartupPath, so
            ' the data source follows the folder the executable runs from.
            Dim strConexion As String = StringTable.GetString(65467) & Application.StartupPath & StringTable.GetString(65560)
            Dim dbConectBD As New OleDbConnection(strConexion)
            dbConectBD.Open()
            Dim drLeer As OleDbDataReader = Nothing
            Try
                Dim localConBD As New Utilidades.ConexionBD(dbConectBD)
                ' ConsultaBD hands back an open reader; it is closed in Finally, before the
                ' connection.
                drLeer = localConBD.ConsultaBD(StringTable.GetString(70042))
                If drLeer.Read Then
                    strVariable2 = CStr(drLeer.Item(StringTable.GetString(70103)))
                    strVariable1 = CStr(drLeer.Item(StringTable.GetString(70114)))
                End If
            Finally
                If drLeer IsNot Nothing Then drLeer.Close()
                dbConectBD.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Derives the remote-sync flag and Comment from one customer row. Both are reset first, so
        ''' a missing row leaves the reset values. A null column, an empty column and two specific
        ''' strings each set the flag to their own constant, and the two strings also copy Comment
        ''' from a second column. A value that matches none of these cases keeps the reset values.
        ''' </summary>
        Public Sub LoadCustomerFlags(ByVal db As Utilidades.ConexionBD)
            Comment = ""
            UseRemoteSync = NumericConstants.GetInt32(38424) <> 0
            Dim reader As OleDbDataReader = db.ConsultaBD(StringTable.GetString(70125))
            If reader.Read Then
                ' Null is tested first, so the late-bound string comparisons below are reached
                ' only with a real value.
                If IsDBNull(reader(StringTable.GetString(70218))) Then
                    UseRemoteSync = NumericConstants.GetInt32(38428) <> 0
                    Comment = ""
                Else
                    ' These are separate Ifs rather than ElseIf. Every comparison runs against the
                    ' Object column, and a later match overwrites what an earlier one set.
                    If reader(StringTable.GetString(70218)) = "" Then
                        UseRemoteSync = NumericConstants.GetInt32(38436) <> 0
                        Comment = ""
                    End If
                    If reader(StringTable.GetString(70218)) = StringTable.GetString(7681) Then
                        UseRemoteSync = NumericConstants.GetInt32(38444) <> 0
                        ' CStr of a null comment column throws, so both matching cases need that
                        ' column filled.
                        Comment = CStr(reader(StringTable.GetString(70241)))
                    End If
                    If reader(StringTable.GetString(70218)) = StringTable.GetString(8579) Then
                        UseRemoteSync = NumericConstants.GetInt32(38452) <> 0
                        Comment = CStr(reader(StringTable.GetString(70241)))
                    End If
                End If
            End If
            reader.Close()
        End Sub

        ''' <summary>
        ''' Loads settings into module fields through a fixed chain of queries: a row of general
        ''' flags, two per-user rows, an options row, two rows matched by code, then the default
        ''' series, viewer, quota and remote-access lookups. EnsureLookupRows runs first so its rows
        ''' exist before anything is read. Each query fills fields only when it returns a row, so a
        ''' missing row leaves earlier values in place. The viewer and quota helpers read through
        ''' the Database field rather than db.
        ''' </summary>
        Public Sub LoadSessionSettings(ByVal db As Utilidades.ConexionBD, ByVal code As String)
            EnsureLookupRows(db)
            Dim reader As OleDbDataReader = db.ConsultaBD(StringTable.GetString(70266))
            Dim query As String
            If reader.Read Then
                ' IIf evaluates both branch values before choosing, which is harmless here because
                ' both are constants. The column itself is compared late-bound against a numeric
                ' constant.
                sessionFlag = CBool(IIf(reader(StringTable.GetString(70688)) = NumericConstants.GetInt32(38456), NumericConstants.GetInt32(38464) <> 0, NumericConstants.GetInt32(38468) <> 0))
                ' Reading the column inside IIf does not throw on DBNull; only CInt of a chosen
                ' DBNull would, and the null check routes that case to the numeric fallback.
                TaxPercent = CInt(IIf(IsDBNull(reader(StringTable.GetString(70709))), NumericConstants.GetInt32(38472), reader(StringTable.GetString(70709))))
                TillType = CInt(IIf(IsDBNull(reader(StringTable.GetString(70734))), NumericConstants.GetInt32(38476), reader(StringTable.GetString(70734))))
                AgendaMode = CInt(IIf(IsDBNull(reader(StringTable.GetString(70767))), NumericConstants.GetInt32(38480), reader(StringTable.GetString(70767))))
                ' This read has no null fallback, so a null column makes CBool throw and stops the
                ' rest of the load.
                IsLicensed = CBool(reader(StringTable.GetString(70780)))
                ' A utilities object is built from the connection, the current user fields and the
                ' startup path, and is used here only to ask for the licence type.
                Dim tools As New Utilidades.Utilidades1(db, UserCode, UserName, UserRole, Application.StartupPath)
                If tools.ObtenerTipoLic() = NumericConstants.GetInt32(38484) Then IsLicensed = NumericConstants.GetInt32(38488) <> 0
                AllowDiscount = CBool(IIf(IsDBNull(reader(StringTable.GetString(70797))), NumericConstants.GetInt32(38492) <> 0, reader(StringTable.GetString(70797))))
                ' The value is stored inverted: a true column gives HideTaxes False. A null column
                ' uses the constant directly, without inversion.
                HideTaxes = CBool(IIf(IsDBNull(reader(StringTable.GetString(70836))), NumericConstants.GetInt32(38496) <> 0, Not reader(StringTable.GetString(70836))))
                ShowPrices = CBool(IIf(IsDBNull(reader(StringTable.GetString(70871))), NumericConstants.GetInt32(38500) <> 0, reader(StringTable.GetString(70871))))
                RoundTotals = CBool(IIf(IsDBNull(reader(StringTable.GetString(64243))), NumericConstants.GetInt32(38504) <> 0, reader(StringTable.GetString(64243))))
                ManualDate = CBool(IIf(IsDBNull(reader(StringTable.GetString(70906))), NumericConstants.GetInt32(38508) <> 0, reader(StringTable.GetString(70906))))
                UseBarcode = CBool(IIf(IsDBNull(reader(StringTable.GetString(70931))), NumericConstants.GetInt32(38512) <> 0, reader(StringTable.GetString(70931))))
                MaxRowsPerPage = CInt(IIf(IsDBNull(reader(StringTable.GetString(70980))), NumericConstants.GetInt32(38516), reader(StringTable.GetString(70980))))
            End If

            reader.Close()
            ' Per-user lookup whose key is UserCode immediately followed by UserName, closed by a
            ' table string. With no row, AutoPrintTicket keeps its current value.
            reader = db.ConsultaBD(StringTable.GetString(71013) & UserCode & UserName & StringTable.GetString(4625))
            If reader.Read Then
                If IsDBNull(reader(StringTable.GetString(71171))) Then
                    AutoPrintTicket = NumericConstants.GetInt32(38520) <> 0
                Else
                    ' The flag takes one constant when the column equals one specific string, and
                    ' the other constant for any other text.
                    AutoPrintTicket = CBool(IIf(reader(StringTable.GetString(71171)) = StringTable.GetString(21399), NumericConstants.GetInt32(38528) <> 0, NumericConstants.GetInt32(38532) <> 0))
                End If
            End If

            reader.Close()
            ' Same pattern as the ticket flag: a different query, but the same column name and the
            ' same comparison string.
            reader = db.ConsultaBD(StringTable.GetString(71182) & UserCode & UserName & StringTable.GetString(4625))
            If reader.Read Then
                If IsDBNull(reader(StringTable.GetString(71171))) Then
                    AutoOpenDrawer = NumericConstants.GetInt32(38536) <> 0
                Else
                    AutoOpenDrawer = CBool(IIf(reader(StringTable.GetString(71171)) = StringTable.GetString(21399), NumericConstants.GetInt32(38544) <> 0, NumericConstants.GetInt32(38548) <> 0))
                End If
            End If

            reader.Close()
            reader = db.ConsultaBD(StringTable.GetString(71336))
            If reader.Read Then
                ' optionFlag has no null guard, so a null column throws here.
                optionFlag = CBool(reader(StringTable.GetString(71486)))
                optionText = CStr(IIf(IsDBNull(reader(StringTable.GetString(71517))), StringTable.GetString(1354), reader(StringTable.GetString(71517))))
                ' Comparing IsDBNull's result with a boolean constant decides whether the block
                ' runs for null or for non-null values.
                If IsDBNull(reader(StringTable.GetString(4628))) = (NumericConstants.GetInt32(38552) <> 0) Then
                    ' LateGet with a Nothing instance calls a shared member of the Strings type,
                    ' chosen by name at run time, on the column value. It is called twice, once
                    ' for each accepted string, and a match on either sets HasAuditTrail to a
                    ' constant.
                    If NewLateBinding.LateGet(Nothing, GetType(Strings), StringTable.GetString(71548), New Object() {reader(StringTable.GetString(4628))}, Nothing, Nothing, Nothing) = StringTable.GetString(71559) Or NewLateBinding.LateGet(Nothing, GetType(Strings), StringTable.GetString(71548), New Object() {reader(StringTable.GetString(4628))}, Nothing, Nothing, Nothing) = StringTable.GetString(71568) Then
                        HasAuditTrail = NumericConstants.GetInt32(38580) <> 0
                    End If
                End If
            End If

            reader.Close()
            ' The code argument is spliced into the SQL text between two table strings.
            reader = db.ConsultaBD(StringTable.GetString(71579) & code & StringTable.GetString(4625))
            If reader.Read Then
                ' CLng and CStr here have no null fallback.
                documentId = CLng(reader(StringTable.GetString(22571)))
                LastDocumentCode = CStr(reader(StringTable.GetString(71725)))
            End If

            ' Runs while the document reader is still open, and may write a default series row.
            DefaultSeriesCode = ReadDefaultSeriesCode(db)

            ' A second query keyed by the same code.
            query = StringTable.GetString(71742) & code & StringTable.GetString(4625)
            reader.Close()
            reader = db.ConsultaBD(query)
            If reader.Read Then
                SellerNote = CStr(IIf(IsDBNull(reader(StringTable.GetString(72216))), "", reader(StringTable.GetString(72216))))
                ' The null fallback here is a table string, not a number, so CInt parses it. It
                ' must hold numeric text or the conversion throws.
                ReceiptNumber = CInt(IIf(IsDBNull(reader(StringTable.GetString(72235))), StringTable.GetString(72262), reader(StringTable.GetString(72235))))
                CompanyName = CStr(IIf(IsDBNull(reader(StringTable.GetString(72267))), "", reader(StringTable.GetString(72267))))
                CompanyAddress = CStr(IIf(IsDBNull(reader(StringTable.GetString(72298))), "", reader(StringTable.GetString(72298))))
            End If

            ' These three helpers query through the Database field, not db, and run before the
            ' company reader is closed.
            ViewerEnabled = InitializeViewer()
            FirstQuota = GetFirstQuota()
            SecondQuota = GetSecondQuota()

            reader.Close()
            reader = db.ConsultaBD(StringTable.GetString(72311))
            If reader.Read Then
                ' The count column is compared late-bound with a constant. A second query runs
                ' only above that value, and the count reader is closed first because the variable
                ' is reused.
                If reader(StringTable.GetString(72447)) > NumericConstants.GetInt32(38584) Then
                    reader.Close()
                    reader = db.ConsultaBD(StringTable.GetString(72474))
                    If reader.Read Then
                        ' A match on the same string used for the ticket and drawer flags sets
                        ' HasRemoteAccess; nothing else in this method changes it.
                        If reader(StringTable.GetString(43213)) = StringTable.GetString(21399) Then HasRemoteAccess = NumericConstants.GetInt32(38596) <> 0
                    End If
                End If
            End If
            ' Closes whichever reader the variable holds last: the count reader, or the second
            ' reader when it was opened.
            reader.Close()
        End Sub

        ''' <summary>
        ''' Returns one constant when the query has no row and a second constant when the row's
        ''' column is null. It reads through the Database field.
        ''' </summary>
        Public Function GetFirstQuota() As Integer
            Dim quota As Integer = NumericConstants.GetInt32(38600)
            Dim reader As OleDbDataReader = Database.ConsultaBD(StringTable.GetString(72628))
            If reader.Read Then quota = CInt(IIf(IsDBNull(reader(StringTable.GetString(72782))), NumericConstants.GetInt32(38604), reader(StringTable.GetString(72782))))
            reader.Close()
            Return quota
        End Function

        ''' <summary>
        ''' Same as GetFirstQuota, but with a different query over the same column name; its two
        ''' defaults come from separate table entries.
        ''' </summary>
        Public Function GetSecondQuota() As Integer
            Dim quota As Integer = NumericConstants.GetInt32(38608)
            Dim reader As OleDbDataReader = Database.ConsultaBD(StringTable.GetString(72793))
            If reader.Read Then quota = CInt(IIf(IsDBNull(reader(StringTable.GetString(72782))), NumericConstants.GetInt32(38612), reader(StringTable.GetString(72782))))
            reader.Close()
            Return quota
        End Function

        ''' <summary>
        ''' Looks up the current user's viewer settings through the Database field. With no row, it
        ''' returns its first constant and leaves ViewerTitle, ViewerConnection and Viewer
        ''' untouched. With a row, it fills both strings and builds a viewer from the connection
        ''' text, returning a failure constant when that constructor throws.
        ''' </summary>
        Public Function InitializeViewer() As Boolean
            Dim enabled As Boolean = NumericConstants.GetInt32(38616) <> 0
            Dim reader As OleDbDataReader = Database.ConsultaBD(StringTable.GetString(72947) & UserCode & UserName & StringTable.GetString(4625))
            If reader.Read Then
                enabled = NumericConstants.GetInt32(38620) <> 0
                ViewerConnection = CStr(IIf(IsDBNull(reader(StringTable.GetString(71171))), "", reader(StringTable.GetString(71171))))
                ViewerTitle = CStr(IIf(IsDBNull(reader(StringTable.GetString(73052))), "", reader(StringTable.GetString(73052))))
                Try
                    Viewer = New Visor.utVisor(ViewerConnection)
                Catch ex As Exception
                    enabled = NumericConstants.GetInt32(38624) <> 0
                End Try
            End If
            reader.Close()
            Return enabled
        End Function

        ''' <summary>
        ''' Returns the stored series code, or a default taken from the same table entry that
        ''' AppTitle starts with. A null or empty column writes that default back with one
        ''' statement, and a missing row writes it with a different statement. In both write cases
        ''' the default is returned, and GrabacionBD runs while the reader is still open.
        ''' </summary>
        Private Function ReadDefaultSeriesCode(ByVal db As Utilidades.ConexionBD) As String
            Dim seriesCode As String = StringTable.GetString(6678)
            Dim reader As OleDbDataReader = db.ConsultaBD(StringTable.GetString(50350))
            If reader.Read Then
                If IsDBNull(reader(StringTable.GetString(73052))) Then
                    db.GrabacionBD(StringTable.GetString(50506) & seriesCode & StringTable.GetString(50581))
                ElseIf reader(StringTable.GetString(73052)) = "" Then
                    db.GrabacionBD(StringTable.GetString(50506) & seriesCode & StringTable.GetString(50581))
                Else
                    seriesCode = CStr(reader(StringTable.GetString(73052)))
                End If
            Else
                db.GrabacionBD(StringTable.GetString(50658) & seriesCode & StringTable.GetString(21720))
            End If
            reader.Close()
            Return seriesCode
        End Function

        ''' <summary>
        ''' Returns a table-string default when no row matches, otherwise two columns joined by a
        ''' separator string. FillAgendaGrid and LoadPanelItems join the same column pair with the
        ''' same separator.
        ''' </summary>
        Public Function GetFormattedNumber(ByVal db As Utilidades.ConexionBD, ByVal code As Long) As String
            Dim result As String = StringTable.GetString(53015)
            ' The Long code is appended with CStr, so it appears in the SQL as plain digits with
            ' no closing text.
            Dim reader As OleDbDataReader = db.ConsultaBD(StringTable.GetString(73063) & CStr(code))
            If reader.Read Then result = CStr(reader(StringTable.GetString(4628)) & StringTable.GetString(4641) & reader(StringTable.GetString(4644)))
            reader.Close()
            Return result
        End Function

        ''' <summary>
        ''' Works like GetFormattedNumber but is keyed by a string code. It also returns the row's
        ''' numeric column through number, which is reset to a constant first, so a missing row
        ''' yields that constant.
        ''' </summary>
        Public Function GetNextNumber(ByVal db As Utilidades.ConexionBD, ByVal code As String, ByRef number As Long) As String
            Dim result As String = StringTable.GetString(53015)
            number = NumericConstants.GetInt32(38632)
            ' CStr of a Boolean yields the word True or False, so the query text ends with that
            ' word.
            Dim query As String = StringTable.GetString(73170) & code & StringTable.GetString(73308) & CStr(NumericConstants.GetInt32(38636) <> 0)
            Dim reader As OleDbDataReader = db.ConsultaBD(query)
            If reader.Read Then
                result = CStr(reader(StringTable.GetString(4628)) & StringTable.GetString(4641) & reader(StringTable.GetString(4644)))
                number = CLng(reader(StringTable.GetString(3945)))
            End If
            reader.Close()
            Return result
        End Function

        ''' <summary>
        ''' Returns one column of the matched row, or an empty string when there is no row; the code
        ''' is appended with no closing text.
        ''' </summary>
        Public Function GetFieldByCode(ByVal db As Utilidades.ConexionBD, ByVal code As String) As String
            Dim result As String = ""
            Dim reader As OleDbDataReader = db.ConsultaBD(StringTable.GetString(73335) & code)
            If reader.Read Then result = CStr(reader(StringTable.GetString(4628)))
            reader.Close()
            Return result
        End Function

        ''' <summary>
        ''' Builds one touch-panel item. Empty Color arguments count as not supplied: an empty
        ''' button color becomes transparent, and an empty label or frame color becomes black. The
        ''' image is loaded only when the path passes the length test and the file exists under a
        ''' fixed subfolder of the startup path. Value is stored unchanged, so whoever reads the
        ''' item later gets the caller's object back.
        ''' </summary>
        Public Function BuildPanelObject(ByVal value As Object, ByVal buttonText As String, ByVal imagePath As String, ByVal frameColor As Color, ByVal labelTextColor As Color, ByVal buttonColor As Color, ByVal fontColor As Color, Optional ByVal labelText As String = "", Optional ByVal showLabel As Boolean = False) As PanelTactil.ObjetoPanel
            Dim panelObject As New PanelTactil.ObjetoPanel
            panelObject.VisibleLabel = showLabel
            If imagePath.Length > NumericConstants.GetInt32(38640) Then
                ' The image path is resolved against the startup folder, not the current
                ' directory.
                If File.Exists(Application.StartupPath & StringTable.GetString(14673) & imagePath) Then
                    Dim imageFile As String = Application.StartupPath & StringTable.GetString(14673) & imagePath
                    ' Image.FromFile keeps the file open for as long as the image lives, so the
                    ' file cannot be replaced while the panel holds it.
                    panelObject.ImagenPictureBox = Image.FromFile(imageFile)
                    panelObject.MostrarImagen = NumericConstants.GetInt32(38644) <> 0
                End If
            End If
            ' IsEmpty is true only for Color.Empty, not for black or transparent, so explicit
            ' colors pass through unchanged.
            If buttonColor.IsEmpty Then
                panelObject.ColorBoton = Color.Transparent
            Else
                panelObject.ColorBoton = buttonColor
            End If
            ' A hidden alignment reads as 0, which a label refuses: the label then keeps its default.
            If NumericConstants.GetInt32(38648) > 0 Then panelObject.AlineacionTextoLabel = CType(NumericConstants.GetInt32(38648), ContentAlignment)
            If labelTextColor.IsEmpty Then
                panelObject.ColorLetraLabel = Color.Black
            Else
                panelObject.ColorLetraLabel = labelTextColor
            End If
            ' The button text color is set here from the label color, and set again from fontColor
            ' further down.
            panelObject.ColorLetraBoton = panelObject.ColorLetraLabel
            panelObject.ModoTamañoImagenPictureBox = CType(NumericConstants.GetInt32(38652), PictureBoxSizeMode)
            If frameColor.IsEmpty Then
                panelObject.ColorMarcoBoton = Color.Black
            Else
                panelObject.ColorMarcoBoton = frameColor
            End If
            panelObject.TextoLabel = labelText
            ' A hidden font size reads as 0, which a font refuses: the button then keeps its default font.
            If NumericConstants.GetSingle(38656) > 0 Then panelObject.FuenteTextoBoton = New Font(StringTable.GetString(14688), NumericConstants.GetSingle(38656), CType(NumericConstants.GetInt32(38660), FontStyle))
            ' fontColor has no empty check, so Color.Empty passes straight through to the button
            ' text.
            panelObject.ColorLetraBoton = fontColor
            panelObject.TextoBoton = buttonText
            panelObject.Anchor = CType(NumericConstants.GetInt32(38664), AnchorStyles)
            ' LoadPanelItems stores an EmployeeEntry here.
            panelObject.Valor = value
            Return panelObject
        End Function

        ''' <summary>
        ''' Resolves a record id for code. kind selects the table; two kinds share one table, and an
        ''' unknown kind leaves the table name empty. One kind uses a longer query with two possible
        ''' endings chosen by the connection string; the others use a short query. With no rows
        ''' passing the first count test the result is a constant. When the count also passes the
        ''' second test, a message lists the names and a constant is returned. Otherwise the id
        ''' column of the row at a fixed index is returned.
        ''' </summary>
        Public Function QueryRecordId(ByVal connection As OleDbConnection, ByVal code As String, ByVal kind As String) As Long
            Dim tableName As String = ""
            Dim query As String
            Dim recordId As Long = NumericConstants.GetInt32(38668)
            Dim data As DataSet
            Dim adapter As OleDbDataAdapter
            Select Case kind
                Case StringTable.GetString(7681)
                    tableName = StringTable.GetString(61918)
                Case StringTable.GetString(8599)
                    tableName = StringTable.GetString(62273)
                Case StringTable.GetString(7641)
                    tableName = StringTable.GetString(73429)
                Case StringTable.GetString(73424)
                    tableName = StringTable.GetString(61130)
                Case StringTable.GetString(61066)
                    tableName = StringTable.GetString(61130)
            End Select
            If kind = StringTable.GetString(8599) Then
                query = StringTable.GetString(73446) & tableName & StringTable.GetString(73479) & tableName & StringTable.GetString(73524) & tableName & StringTable.GetString(73555) & tableName & StringTable.GetString(73578) & tableName & StringTable.GetString(73613) & tableName & StringTable.GetString(73634) & tableName & StringTable.GetString(73697) & code & StringTable.GetString(73766) & code & StringTable.GetString(73813)
                ' The dialect check reads the Database field's connection string in lower case,
                ' while the query runs on the connection argument. LoadReportByPeriod and
                ' CheckAuditEntry use the same two-marker test to pick their date format.
                If LCase(Database._conexion.ConnectionString).Contains(StringTable.GetString(6049)) Or LCase(Database._conexion.ConnectionString).Contains(StringTable.GetString(6058)) Then
                    query = StringTable.GetString(73446) & tableName & StringTable.GetString(73479) & tableName & StringTable.GetString(73524) & tableName & StringTable.GetString(73555) & tableName & StringTable.GetString(73578) & tableName & StringTable.GetString(73613) & tableName & StringTable.GetString(73634) & tableName & StringTable.GetString(73697) & code & StringTable.GetString(73766) & code & StringTable.GetString(73894)
                End If
            Else
                query = StringTable.GetString(73446) & tableName & StringTable.GetString(73479) & tableName & StringTable.GetString(73524) & tableName & StringTable.GetString(73973) & code & StringTable.GetString(74022)
            End If
            data = New DataSet
            ' Fill opens the connection if it is closed and returns it to its earlier state
            ' afterwards.
            adapter = New OleDbDataAdapter(query, connection)
            adapter.Fill(data)
            If data.Tables(NumericConstants.GetInt32(38900)).Rows.Count > NumericConstants.GetInt32(38904) Then
                If data.Tables(NumericConstants.GetInt32(38908)).Rows.Count > NumericConstants.GetInt32(38912) Then
                    Dim names As String = ""
                    Dim index As Integer = NumericConstants.GetInt32(38916)
                    While index < data.Tables(NumericConstants.GetInt32(38928)).Rows.Count
                        ' The separator is placed before each name, so the list starts with it.
                        ' The message then shows the whole list between two table strings.
                        names = CStr(names & StringTable.GetString(58984) & data.Tables(NumericConstants.GetInt32(38920)).Rows(index)(StringTable.GetString(4628)))
                        index += NumericConstants.GetInt32(38924)
                    End While
                    MsgBox(StringTable.GetString(74055) & names & StringTable.GetString(74299), CType(NumericConstants.GetInt32(38932), MsgBoxStyle), StringTable.GetString(74418))
                    recordId = NumericConstants.GetInt32(38936)
                Else
                    recordId = CLng(data.Tables(NumericConstants.GetInt32(38940)).Rows(NumericConstants.GetInt32(38944))(StringTable.GetString(74455)))
                End If
            End If
            Return recordId
        End Function

        ''' <summary>
        ''' Advances from a starting position while the character there equals a given table string,
        ''' then returns the rest of the text with Mid. Mid is 1-based and returns an empty string
        ''' when the start lies past the end. The loop stops at the first other character, or when
        ''' position reaches Len(text).
        ''' </summary>
        Public Function SkipLeadingBlanks(ByVal text As String) As String
            Dim result As String
            Dim done As Boolean = NumericConstants.GetInt32(38948) <> 0
            Dim position As Integer = NumericConstants.GetInt32(38952)
            While position < Len(text) And done = (NumericConstants.GetInt32(38976) <> 0)
                If Mid(text, position, NumericConstants.GetInt32(38956)) = StringTable.GetString(8349) Then
                    position += NumericConstants.GetInt32(38968)
                Else
                    done = NumericConstants.GetInt32(38972) <> 0
                End If
            End While
            result = Mid(text, position)
            Return result
        End Function

        ''' <summary>
        ''' AgendaMode equal to a constant opens the appointments form; any other value opens the
        ''' general form. Both forms get the same arguments and are shown modeless, so the method
        ''' returns at once.
        ''' </summary>
        Public Sub OpenAgendaForm(ByVal connection As OleDbConnection)
            If AgendaMode = NumericConstants.GetInt32(38980) Then
                Dim appointments As New Agenda.frm_Citas(connection, UserCode, UserName, Resizer, BranchCode)
                appointments.Show()
            Else
                Dim general As New Agenda.frm_General(connection, UserCode, UserName, Resizer, BranchCode)
                general.Show()
            End If
        End Sub

        ''' <summary>
        ''' Rebuilds the grid from the note rows of record id. With remote sync, filter is spliced
        ''' into the query; without it, filter is ignored. Consecutive rows with equal key and name
        ''' form a group whose notes are concatenated, and a change of key or name flushes the
        ''' finished group through AddGridRow. Grouping looks only at the previous row, so the
        ''' query's ordering decides which rows merge.
        ''' </summary>
        Public Sub FillAgendaGrid(ByVal connection As OleDbConnection, ByVal id As Long, ByVal grid As DataGridView, ByVal filter As String)
            Dim index As Long = NumericConstants.GetInt32(38984)
            Dim adapter As OleDbDataAdapter
            Dim data As New DataSet
            Dim query As String
            Dim currentKey As String = ""
            Dim currentName As String = ""
            Dim notes As String = ""
            Dim recordCode As String = ""
            Dim label As String = ""
            If UseRemoteSync Then
                query = StringTable.GetString(74474) & CStr(id) & StringTable.GetString(74988) & filter & StringTable.GetString(75057)
            Else
                query = StringTable.GetString(75289) & CStr(id) & StringTable.GetString(75805)
            End If
            adapter = New OleDbDataAdapter(query, connection)
            data.Reset()
            adapter.Fill(data, StringTable.GetString(76039))
            ' The grid is cleared before the row count is checked, so an empty result leaves an
            ' empty grid.
            grid.Rows.Clear()
            If data.Tables(StringTable.GetString(76039)).Rows.Count > NumericConstants.GetInt32(39012) Then
                ' Column count, visibility and header settings all come from numeric table
                ' entries. AddGridRow writes to fixed cell indexes, so the count has to cover
                ' them.
                grid.ColumnCount = NumericConstants.GetInt32(39016)
                grid.Columns(NumericConstants.GetInt32(39020)).Visible = NumericConstants.GetInt32(39024) <> 0
                grid.Columns(NumericConstants.GetInt32(39028)).Visible = NumericConstants.GetInt32(39032) <> 0
                grid.Columns(NumericConstants.GetInt32(39036)).Visible = NumericConstants.GetInt32(39040) <> 0
                grid.ColumnHeadersVisible = NumericConstants.GetInt32(39044) <> 0
                grid.RowHeadersVisible = NumericConstants.GetInt32(39048) <> 0
                grid.Columns(NumericConstants.GetInt32(39052)).AutoSizeMode = CType(NumericConstants.GetInt32(39056), DataGridViewAutoSizeColumnMode)
                While index < data.Tables(StringTable.GetString(76039)).Rows.Count
                    Dim row As DataRow = data.Tables(StringTable.GetString(76039)).Rows(CInt(index))
                    Dim keyValue As String = CStr(IIf(IsDBNull(row(StringTable.GetString(53051))), "", row(StringTable.GetString(53051))))
                    Dim nameValue As String = CStr(IIf(IsDBNull(row(StringTable.GetString(4628))), "", row(StringTable.GetString(4628))))
                    ' Worked case, keys A, A, B: the first row differs from the empty starting
                    ' values, so AddGridRow is called with empty notes and adds nothing. The
                    ' second A row appends its note, B flushes the A group, and the flush after
                    ' the loop writes B. A first row whose key and name are both empty or null
                    ' matches the starting values instead, and its note is appended without
                    ' recordCode or label being set.
                    If currentKey = keyValue And currentName = nameValue Then
                        ' When the flag column equals a constant, the separator that AddGridRow
                        ' later splits on is added before the note.
                        If row(StringTable.GetString(2218)) = NumericConstants.GetInt32(39076) Then notes &= StringTable.GetString(58984)
                        notes = CStr(notes & row(StringTable.GetString(42140)))
                    Else
                        AddGridRow(notes, currentKey, recordCode, grid, label)
                        recordCode = CStr(row(StringTable.GetString(22571)))
                        currentKey = keyValue
                        currentName = CStr(IIf(IsDBNull(row(StringTable.GetString(4628))), "", row(StringTable.GetString(4628))))
                        ' The label is the name, or a table string when it is null, followed by a
                        ' separator and a slice of the second column taken with Mid at a fixed
                        ' start and length.
                        label = CStr(IIf(IsDBNull(row(StringTable.GetString(4628))), StringTable.GetString(639), row(StringTable.GetString(4628))) & StringTable.GetString(4641) & Mid(CStr(IIf(IsDBNull(row(StringTable.GetString(4644))), StringTable.GetString(76066), row(StringTable.GetString(4644)))), NumericConstants.GetInt32(39084), NumericConstants.GetInt32(39088)))
                        notes = CStr(row(StringTable.GetString(42140)))
                    End If
                    index += NumericConstants.GetInt32(39092)
                End While
                ' Flushes the last group, which no later key change would write.
                AddGridRow(notes, currentKey, recordCode, grid, label)
            End If
        End Sub

        ''' <summary>
        ''' Splits one group's text into grid rows. The first substitution is the inverse of the one
        ''' InsertDetailRows applies before saving, and its result is kept as originalText for a
        ''' hidden cell. The separator is then swapped for a marker and the prefix is prepended. At
        ''' each step a window of text is taken: if the marker falls inside it, the segment stops
        ''' before the marker and the next step starts after it. Text that is empty after the
        ''' substitutions adds no row.
        ''' </summary>
        Public Sub AddGridRow(ByVal text As String, ByVal key As String, ByVal recordCode As String, ByVal grid As DataGridView, ByVal prefix As String)
            Dim position, length As Integer
            Dim fullText As String = ""
            Dim segment As String = ""
            Dim originalText As String = ""
            ' VB's Replace returns the string from its Start argument onward, so Start also trims
            ' the front, and Count limits how many matches are replaced.
            text = Replace(text, StringTable.GetString(76083), StringTable.GetString(76086), NumericConstants.GetInt32(39096), NumericConstants.GetInt32(39100), CType(NumericConstants.GetInt32(39104), CompareMethod))
            originalText = text
            text = Replace(text, StringTable.GetString(58984), StringTable.GetString(76089), NumericConstants.GetInt32(39108), NumericConstants.GetInt32(39112), CType(NumericConstants.GetInt32(39116), CompareMethod))
            If text <> "" Then
                fullText = prefix & StringTable.GetString(22060) & text
                length = NumericConstants.GetInt32(39128)
                position = NumericConstants.GetInt32(39132)
                While position < Len(fullText)
                    length = NumericConstants.GetInt32(39136)
                    segment = Mid(fullText, position, length)
                    ' InStr returns 0 when the marker is absent, so only a found marker shortens
                    ' the segment. length then covers the text before the marker plus the skipped
                    ' marker, and position advances by that length.
                    If InStr(segment, StringTable.GetString(76089), CType(NumericConstants.GetInt32(39140), CompareMethod)) > NumericConstants.GetInt32(39144) Then
                        length = InStr(segment, StringTable.GetString(76089), CType(NumericConstants.GetInt32(39148), CompareMethod)) - NumericConstants.GetInt32(39152)
                        segment = Mid(segment, NumericConstants.GetInt32(39156), length)
                        length += NumericConstants.GetInt32(39160)
                    End If
                    segment = Replace(segment, StringTable.GetString(7606), "", NumericConstants.GetInt32(39164), NumericConstants.GetInt32(39168), CType(NumericConstants.GetInt32(39172), CompareMethod))
                    ' Is compares object identity with the shared current text, not the string
                    ' contents.
                    If (segment Is StringHolder.CurrentText) = (NumericConstants.GetInt32(39176) <> 0) Then
                        If segment.Length > NumericConstants.GetInt32(39180) Then
                            ' Substring throws when the segment is shorter than the checked span;
                            ' the length test above guards against that.
                            If segment.Substring(NumericConstants.GetInt32(39184), NumericConstants.GetInt32(39188)) = StringTable.GetString(76094) Then segment = Mid(segment, NumericConstants.GetInt32(39200))
                        End If
                    End If
                    Dim newRow As New DataGridViewRow
                    newRow.CreateCells(grid)
                    ' Cells are written by index: an empty one, the visible segment, the record
                    ' code, the full original text and the key.
                    newRow.Cells(NumericConstants.GetInt32(39204)).Value = ""
                    newRow.Cells(NumericConstants.GetInt32(39208)).Value = segment
                    newRow.Cells(NumericConstants.GetInt32(39212)).Value = recordCode
                    newRow.Cells(NumericConstants.GetInt32(39216)).Value = originalText
                    newRow.Cells(NumericConstants.GetInt32(39220)).Value = key
                    ' Only the chunk at the starting position also gets the key in an extra cell,
                    ' which marks the first line of a group.
                    If position = NumericConstants.GetInt32(39224) Then newRow.Cells(NumericConstants.GetInt32(39228)).Value = key
                    ' Insert places the row a fixed count above the end of the grid rather than
                    ' appending it.
                    grid.Rows.Insert(grid.Rows.Count - NumericConstants.GetInt32(39232), newRow)
                    position = length + position
                End While
            End If
        End Sub

        ''' <summary>
        ''' Saves text as numbered chunk rows under reference. First the substitution that
        ''' AddGridRow undoes for display is applied, then another string is mapped to the
        ''' separator. The chunk count is the cleaned length divided by a width, raised by a
        ''' constant when the raw length leaves a remainder. Each chunk is trimmed and inserted with
        ''' the date, recordCode, its sequence number and an id computed once before the loop.
        ''' </summary>
        Public Sub InsertDetailRows(ByVal db As Utilidades.ConexionBD, ByVal recordCode As String, ByVal text As String, ByVal reference As String, ByVal entryDate As DateTime)
            Dim index, chunkCount As Integer
            Dim cleanText, values As String
            ' Computed once, so every row written by this call carries the same identifier.
            Dim nextId As Long = GetNextIdentifier(db, reference)
            text = Replace(text, StringTable.GetString(76086), StringTable.GetString(76083), NumericConstants.GetInt32(39528), NumericConstants.GetInt32(39532), CType(NumericConstants.GetInt32(39536), CompareMethod))
            cleanText = Replace(text, StringTable.GetString(76097), StringTable.GetString(58984), NumericConstants.GetInt32(39540), NumericConstants.GetInt32(39544), CType(NumericConstants.GetInt32(39548), CompareMethod))
            ' The same replacement runs a second time on cleanText.
            cleanText = Replace(cleanText, StringTable.GetString(76097), StringTable.GetString(58984), NumericConstants.GetInt32(39552), NumericConstants.GetInt32(39556), CType(NumericConstants.GetInt32(39560), CompareMethod))
            If Len(text) > NumericConstants.GetInt32(39564) Then
                ' The remainder test measures text, while the division uses cleanText, whose
                ' length can differ after the separator replacement.
                If Len(text) Mod NumericConstants.GetInt32(39568) > NumericConstants.GetInt32(39572) Then
                    ' CInt rounds halves to even, so a quotient of 2.5 becomes 2 and 3.5 becomes
                    ' 4.
                    chunkCount = CInt(Val(Len(cleanText) / NumericConstants.GetDouble(39576) + NumericConstants.GetDouble(39584)))
                Else
                    chunkCount = CInt(Val(Len(cleanText) / NumericConstants.GetDouble(39592)))
                End If
                For index = NumericConstants.GetInt32(39604) To chunkCount - NumericConstants.GetInt32(39600) Step NumericConstants.GetInt32(39624)
                    values = StringTable.GetString(76336) & reference & StringTable.GetString(5479)
                    values = values & StringTable.GetString(12010) & Format(entryDate, StringTable.GetString(76351)) & StringTable.GetString(5479)
                    values = values & StringTable.GetString(11930) & recordCode & StringTable.GetString(5479)
                    ' Each chunk starts at width times index plus an offset and is trimmed, so
                    ' spaces at chunk edges are dropped.
                    values = values & StringTable.GetString(76106) & Trim(Mid(cleanText, NumericConstants.GetInt32(39608) * index + NumericConstants.GetInt32(39612), NumericConstants.GetInt32(39616))) & StringTable.GetString(5479)
                    ' The stored sequence number is the loop index shifted by a constant.
                    values = values & StringTable.GetString(5863) & CStr(index + NumericConstants.GetInt32(39620)) & StringTable.GetString(5479)
                    values = values & StringTable.GetString(76372) & CStr(nextId) & StringTable.GetString(5479)
                    ' Each chunk is a separate insert, carrying Comment and the remote-sync flag.
                    db.Insert_BD_Local(StringTable.GetString(76403), values, Comment, UseRemoteSync, "")
                Next
            End If
        End Sub

        ''' <summary>
        ''' Returns a constant when no row matches or the column fails the null test. Otherwise it
        ''' returns the column value plus a constant, added late-bound on the Object value before
        ''' CLng.
        ''' </summary>
        Public Function GetNextIdentifier(ByVal db As Utilidades.ConexionBD, ByVal reference As String) As Long
            Dim nextId As Long = NumericConstants.GetInt32(39628)
            Dim reader As OleDbDataReader = db.ConsultaBD(StringTable.GetString(76430) & reference)
            If reader.Read Then
                If IsDBNull(reader(StringTable.GetString(26953))) = (NumericConstants.GetInt32(39632) <> 0) Then nextId = CLng(reader(StringTable.GetString(26953)) + NumericConstants.GetInt32(39636))
            End If
            reader.Close()
            Return nextId
        End Function

        ''' <summary>
        ''' Fills grid with one of four period reports. The date format switches when the Database
        ''' connection string contains either marker. reportKind chooses the query and the header,
        ''' and a non-empty Comment chooses a variant with Comment spliced in. An unknown kind
        ''' leaves query and header empty and still runs. The result must contain both named
        ''' columns, because Columns returns Nothing for a missing name and setting its header then
        ''' throws.
        ''' </summary>
        Public Sub LoadReportByPeriod(ByVal connection As OleDbConnection, ByVal reportKind As String, ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal grid As DataGridView)
            Dim query As String = ""
            Dim header As String = ""
            Dim dateFormat As String = StringTable.GetString(12042)
            If LCase(Database._conexion.ConnectionString).Contains(StringTable.GetString(6049)) Or LCase(Database._conexion.ConnectionString).Contains(StringTable.GetString(6058)) Then dateFormat = StringTable.GetString(12063)
            Dim table As DataTable
            Select Case reportKind
                Case StringTable.GetString(65154)
                    ' Both dates are formatted with the chosen format and joined with the same
                    ' table string in every case.
                    query = StringTable.GetString(76574) & Format(fromDate, dateFormat) & StringTable.GetString(77252) & Format(toDate, dateFormat) & StringTable.GetString(77267)
                    If Comment.Length > NumericConstants.GetInt32(39680) Then
                        query = StringTable.GetString(77419) & Comment & StringTable.GetString(78071) & Format(fromDate, dateFormat) & StringTable.GetString(77252) & Format(toDate, dateFormat) & StringTable.GetString(77267)
                    End If
                    header = StringTable.GetString(26335)
                Case StringTable.GetString(65173)
                    query = StringTable.GetString(78166) & Format(fromDate, dateFormat) & StringTable.GetString(77252) & Format(toDate, dateFormat) & StringTable.GetString(78844)
                    If Comment.Length > NumericConstants.GetInt32(39740) Then
                        query = StringTable.GetString(78996) & Comment & StringTable.GetString(78071) & Format(fromDate, dateFormat) & StringTable.GetString(77252) & Format(toDate, dateFormat) & StringTable.GetString(78844)
                    End If
                    header = StringTable.GetString(370)
                Case StringTable.GetString(65192)
                    query = StringTable.GetString(79648) & Format(fromDate, dateFormat) & StringTable.GetString(77252) & Format(toDate, dateFormat) & StringTable.GetString(80318)
                    If Comment.Length > NumericConstants.GetInt32(39800) Then
                        query = StringTable.GetString(80466) & Comment & StringTable.GetString(78071) & Format(fromDate, dateFormat) & StringTable.GetString(77252) & Format(toDate, dateFormat) & StringTable.GetString(80318)
                    End If
                    header = StringTable.GetString(81110)
                Case StringTable.GetString(50964)
                    query = StringTable.GetString(81145) & Format(fromDate, dateFormat) & StringTable.GetString(77252) & Format(toDate, dateFormat) & StringTable.GetString(81659)
                    If Comment.Length > NumericConstants.GetInt32(39860) Then
                        ' This kind joins Comment into the query with a different string than the
                        ' other three kinds.
                        query = StringTable.GetString(81839) & Comment & StringTable.GetString(82363) & Format(fromDate, dateFormat) & StringTable.GetString(77252) & Format(toDate, dateFormat) & StringTable.GetString(81659)
                    End If
                    header = StringTable.GetString(26238)
            End Select
            table = Database.ConsultaBD_DataTable(query)
            table.TableName = StringTable.GetString(82422)
            ' Binding the DataTable lets the grid generate its columns from the query result under
            ' default settings.
            grid.DataSource = table
            grid.Columns(StringTable.GetString(66356)).HeaderText = header
            ' Only this kind gets a different header for the second named column.
            If reportKind = StringTable.GetString(50964) Then
                grid.Columns(StringTable.GetString(66333)).HeaderText = StringTable.GetString(53073)
            Else
                grid.Columns(StringTable.GetString(66333)).HeaderText = StringTable.GetString(82431)
            End If
        End Sub

        ''' <summary>
        ''' Builds one panel object per employee row. A stored color replaces the rotation, with its
        ''' alpha overridden; otherwise the row's position in the result picks one of the status
        ''' colors. Each object carries an EmployeeEntry whose price slot holds the shared
        ''' commission from Sale. The label is the name plus a slice of the second column.
        ''' </summary>
        Public Function LoadPanelItems(ByVal db As Utilidades.ConexionBD) As List(Of Object)
            Dim index As Integer = NumericConstants.GetInt32(39904)
            Dim items As New List(Of Object)
            Dim colorIndex As Integer
            Dim query As String = StringTable.GetString(82456)
            Dim reader As OleDbDataReader = db.ConsultaBD(query)
            Dim backColor As Color
            Dim entry As EmployeeEntry
            Dim panelObject As PanelTactil.ObjetoPanel
            While reader.Read
                ' ToString of DBNull is an empty string, so a null color column takes the rotation
                ' branch.
                If reader(StringTable.GetString(20827)).ToString.Length > NumericConstants.GetInt32(39908) Then
                    ' FromArgb(alpha, base) keeps the base color's RGB and replaces only its
                    ' alpha.
                    backColor = Color.FromArgb(NumericConstants.GetInt32(39912), Color.FromArgb(CInt(reader(StringTable.GetString(20827)))))
                Else
                    ' index counts every row, so a row with its own color still advances the
                    ' rotation for the rows after it.
                    colorIndex = index Mod NumericConstants.GetInt32(39916)
                    backColor = GetStatusColor(colorIndex)
                End If
                ' CLng of the code column feeds the commission lookup, so a non-numeric code
                ' throws here.
                entry = New EmployeeEntry(reader(StringTable.GetString(3945)).ToString, reader(StringTable.GetString(4628)).ToString, reader(StringTable.GetString(4644)).ToString, reader(StringTable.GetString(20776)).ToString, reader(StringTable.GetString(20789)).ToString, reader(StringTable.GetString(20800)).ToString, reader(StringTable.GetString(82842)).ToString, Sale.obtenerComisionCompartidaXCodEmpleado(db, CLng(reader(StringTable.GetString(3945)))))
                panelObject = BuildPanelObject(entry, "", CStr(IIf(IsDBNull(reader(StringTable.GetString(20776))), "", reader(StringTable.GetString(20776)))), LabelFontColor, ButtonFontColor, backColor, ButtonFontColor, CStr(reader(StringTable.GetString(4628)) & StringTable.GetString(4641) & Mid(reader(StringTable.GetString(4644)).ToString, NumericConstants.GetInt32(39920) + 1, NumericConstants.GetInt32(39924)) & StringTable.GetString(8890)), NumericConstants.GetInt32(39928) <> 0)
                items.Add(panelObject)
                index += NumericConstants.GetInt32(39932)
            End While
            reader.Close()
            Return items
        End Function

        ''' <summary>
        ''' Maps 0 to 3 to the four status colors. Any other index returns Color.Empty, which
        ''' BuildPanelObject renders as a transparent button when it is passed as the button color.
        ''' </summary>
        Public Function GetStatusColor(ByVal index As Integer) As Color
            Dim result As Color
            Select Case index
                Case 0
                    result = StatusColorNone
                Case 1
                    result = StatusColorOne
                Case 2
                    result = StatusColorTwo
                Case 3
                    result = StatusColorThree
            End Select
            Return result
        End Function

        ''' <summary>
        ''' True when an audit row exists for id on today's date by the local clock, formatted with
        ''' the same dialect test as the reports.
        ''' </summary>
        Public Function CheckAuditEntry(ByVal id As Long) As Boolean
            Dim found As Boolean = NumericConstants.GetInt32(39936) <> 0
            Dim dateFormat As String = StringTable.GetString(12042)
            If LCase(Database._conexion.ConnectionString).Contains(StringTable.GetString(6049)) Or LCase(Database._conexion.ConnectionString).Contains(StringTable.GetString(6058)) Then
                dateFormat = StringTable.GetString(12063)
            End If
            Dim query As String = StringTable.GetString(82853) & Format(DateTime.Now, dateFormat) & StringTable.GetString(83123) & CStr(id) & StringTable.GetString(83190)
            Dim reader As OleDbDataReader = Database.ConsultaBD(query)
            If reader.Read Then found = NumericConstants.GetInt32(39972) <> 0
            reader.Close()
            Return found
        End Function

        Public Function HasRecordById(ByVal id As Long) As Boolean
            Dim found As Boolean = NumericConstants.GetInt32(39976) <> 0
            Dim query As String = StringTable.GetString(83265) & CStr(id)
            Dim reader As OleDbDataReader = Database.ConsultaBD(query)
            ' Any returned row counts as found.
            If reader.Read Then found = NumericConstants.GetInt32(39980) <> 0
            reader.Close()
            Return found
        End Function

        ''' <summary>
        ''' Only two roles trigger the query; every other role gets the starting constant without
        ''' touching the database. IsTaxDocument accepts the same two role strings.
        ''' </summary>
        Public Function IsRecordEligible(ByVal id As Long) As Boolean
            Dim eligible As Boolean = NumericConstants.GetInt32(39984) <> 0
            If UserRole = StringTable.GetString(38508) Or UserRole = StringTable.GetString(45767) Then
                Dim query As String = StringTable.GetString(83577) & CStr(id)
                Dim reader As OleDbDataReader = Database.ConsultaBD(query)
                If reader.Read Then eligible = NumericConstants.GetInt32(40004) <> 0
                reader.Close()
            End If
            Return eligible
        End Function

        ''' <summary>
        ''' Contains throws when UserRole is Nothing. The panel is only ever set to the constant;
        ''' nothing here makes it visible again.
        ''' </summary>
        Public Sub HidePanelIfCompany(ByVal panel As Panel)
            If UserRole.Contains(StringTable.GetString(60752)) Then panel.Visible = NumericConstants.GetInt32(40008) <> 0
        End Sub

        ''' <summary>
        ''' Checks the role argument, not UserRole: a substring match on one string, or an exact
        ''' match on either of the two roles used by IsRecordEligible.
        ''' </summary>
        Public Function IsTaxDocument(ByVal role As String) As Boolean
            Dim result As Boolean = NumericConstants.GetInt32(40012) <> 0
            If role.Contains(StringTable.GetString(60759)) Or role = StringTable.GetString(38508) Or role = StringTable.GetString(45767) Then result = NumericConstants.GetInt32(40032) <> 0
            Return result
        End Function

        ''' <summary>
        ''' MarkAsPaid and MarkAsCancelled send the same field list to different tables, each with a
        ''' where clause ending in the id.
        ''' </summary>
        Public Sub MarkAsPaid(ByVal id As Long)
            Dim fields As String = StringTable.GetString(83847)
            Database.Update_BD_Local(StringTable.GetString(6180), fields, Comment, NumericConstants.GetInt32(40036) <> 0, StringTable.GetString(21162) & CStr(id), NumericConstants.GetInt32(40040) <> 0, "", "", "", NumericConstants.GetInt32(40044))
        End Sub

        Public Sub MarkAsCancelled(ByVal id As Long)
            Dim fields As String = StringTable.GetString(83847)
            Database.Update_BD_Local(StringTable.GetString(6008), fields, Comment, NumericConstants.GetInt32(40048) <> 0, StringTable.GetString(21258) & CStr(id), NumericConstants.GetInt32(40052) <> 0, "", "", "", NumericConstants.GetInt32(40056))
        End Sub

        ''' <summary>
        ''' Called at the start of LoadSessionSettings so these three keys exist before any settings
        ''' are read.
        ''' </summary>
        Public Sub EnsureLookupRows(ByVal db As Utilidades.ConexionBD)
            EnsureLookupRow(db, StringTable.GetString(19347))
            EnsureLookupRow(db, StringTable.GetString(84143))
            EnsureLookupRow(db, StringTable.GetString(84164))
        End Sub

        ''' <summary>
        ''' The empty Then branch leaves an existing row alone. A missing row is created by a
        ''' statement run through ConsultaBD, whose reader is closed at once while the first reader
        ''' is still open.
        ''' </summary>
        Public Sub EnsureLookupRow(ByVal db As Utilidades.ConexionBD, ByVal key As String)
            Dim reader As OleDbDataReader = db.ConsultaBD(StringTable.GetString(84183) & key & StringTable.GetString(4625))
            If reader.Read Then
            Else
                db.ConsultaBD(StringTable.GetString(84317) & key & StringTable.GetString(84440)).Close()
            End If
            reader.Close()
        End Sub

        ''' <summary>
        ''' Polls LookupExists with no delay between attempts, until the result differs from a
        ''' constant or the attempt cap is reached. The wait is therefore bounded by the cap, not by
        ''' time.
        ''' </summary>
        Public Sub WaitForLookupRow(ByVal db As Utilidades.ConexionBD, ByVal key As String)
            Dim attempt As Long = NumericConstants.GetInt32(40140)
            While LookupExists(db, key) = (NumericConstants.GetInt32(40148) <> 0) And attempt < NumericConstants.GetInt32(40152)
                attempt += NumericConstants.GetInt32(40144)
            End While
        End Sub

        Public Function LookupExists(ByVal db As Utilidades.ConexionBD, ByVal key As String) As Boolean
            Dim exists As Boolean
            Dim query As String = StringTable.GetString(84461) & key & StringTable.GetString(84572)
            Dim reader As OleDbDataReader = db.ConsultaBD(query)
            ' exists starts as one constant and becomes the other only when the query returns a
            ' row.
            exists = NumericConstants.GetInt32(40156) <> 0
            If reader.Read Then exists = NumericConstants.GetInt32(40160) <> 0
            reader.Close()
            Return exists
        End Function

        ''' <summary>
        ''' InsertLookupRecord and DeleteLookupRecord write through GrabacionBD with the key placed
        ''' between two table strings, and make no existence check.
        ''' </summary>
        Public Sub InsertLookupRecord(ByVal db As Utilidades.ConexionBD, ByVal key As String)
            db.GrabacionBD(StringTable.GetString(84613) & key & StringTable.GetString(4625))
        End Sub

        Public Sub DeleteLookupRecord(ByVal db As Utilidades.ConexionBD, ByVal key As String)
            db.GrabacionBD(StringTable.GetString(84747) & key & StringTable.GetString(4625))
        End Sub

        Partial Public Class CommissionEntry
            ''' <summary>
            ''' Read-only record filled in the constructor. Building one runs a query, so it needs a
            ''' connection that Fill can open.
            ''' </summary>
            Private _recordId As Long
            Private _code As String
            Private _description As String
            Private _reference As String
            Private _isActive As Boolean
            Private _amount As Double
            Private _rawValue As Object
            Private _discount As Double

            Public Sub New(ByVal connection As OleDbConnection, ByVal db As Utilidades.ConexionBD, ByVal recordIdValue As Long, ByVal codeValue As String, ByVal descriptionValue As String, ByVal referenceValue As String, ByVal isActiveValue As Boolean, ByVal amountValue As Double, ByVal discountValue As Double)
                _recordId = recordIdValue
                _code = codeValue
                _description = descriptionValue
                _reference = referenceValue
                _isActive = isActiveValue
                _amount = amountValue
                ' RawValue holds the DataTable returned by LoadRawValue, typed as Object, so
                ' callers must cast it.
                _rawValue = LoadRawValue(connection, db, recordIdValue)
                _discount = discountValue
            End Sub

            Public ReadOnly Property RecordId() As Long
                Get
                    Return _recordId
                End Get
            End Property

            Public ReadOnly Property Code() As String
                Get
                    Return _code
                End Get
            End Property

            Public ReadOnly Property Description() As String
                Get
                    Return _description
                End Get
            End Property

            Public ReadOnly Property Reference() As String
                Get
                    Return _reference
                End Get
            End Property

            Public ReadOnly Property IsActive() As Boolean
                Get
                    Return _isActive
                End Get
            End Property

            Public ReadOnly Property Amount() As Double
                Get
                    Return _amount
                End Get
            End Property

            Public ReadOnly Property RawValue() As Object
                Get
                    Return _rawValue
                End Get
            End Property

            Public ReadOnly Property Discount() As Double
                Get
                    Return _discount
                End Get
            End Property

            ''' <summary>
            ''' Fills a new DataSet with rows for recordIdValue through its own adapter, then
            ''' returns the table looked up by the same name. DataTableCollection returns Nothing
            ''' for a name it does not hold.
            ''' </summary>
            Private Function LoadRawValue(ByVal connection As OleDbConnection, ByVal db As Utilidades.ConexionBD, ByVal recordIdValue As Long) As Object
                Dim query As String = ""
                query = StringTable.GetString(103864) & CStr(recordIdValue) & StringTable.GetString(104820)
                Dim adapter As OleDbDataAdapter
                Dim data As New DataSet
                adapter = New OleDbDataAdapter(query, connection)
                data.Reset()
                ' A hidden table name reads as "", which Fill refuses: the table then keeps its default name.
                If StringTable.GetString(104901) = "" Then adapter.Fill(data) Else adapter.Fill(data, StringTable.GetString(104901))
                Return data.Tables(StringTable.GetString(104901))
            End Function
        End Class

        ''' <summary>
        ''' Read-only holder for one employee row. LoadPanelItems creates it and stores it as the
        ''' panel object's value.
        ''' </summary>
        Public Class EmployeeEntry
            Private _code As String
            Private _name As String
            Private _surname As String
            Private _imagePath As String
            Private _tag As String
            Private _category As String
            Private _alignment As String
            ''' <summary>
            ''' LoadPanelItems puts the shared commission from Sale into this slot, not a column of
            ''' the row.
            ''' </summary>
            Private _price As Double

            Public Sub New(ByVal codeValue As String, ByVal nameValue As String, ByVal surnameValue As String, ByVal imagePathValue As String, ByVal tagValue As String, ByVal categoryValue As String, ByVal alignmentValue As String, ByVal priceValue As Double)
                _code = codeValue
                _name = nameValue
                _surname = surnameValue
                _imagePath = imagePathValue
                _tag = tagValue
                _category = categoryValue
                _alignment = alignmentValue
                _price = priceValue
            End Sub

            Public ReadOnly Property Code() As String
                Get
                    Return _code
                End Get
            End Property

            Public ReadOnly Property Name() As String
                Get
                    Return _name
                End Get
            End Property

            Public ReadOnly Property Surname() As String
                Get
                    Return _surname
                End Get
            End Property

            Public ReadOnly Property ImagePath() As String
                Get
                    Return _imagePath
                End Get
            End Property

            Public ReadOnly Property Tag() As String
                Get
                    Return _tag
                End Get
            End Property

            Public ReadOnly Property Category() As String
                Get
                    Return _category
                End Get
            End Property

            Public ReadOnly Property Alignment() As String
                Get
                    Return _alignment
                End Get
            End Property

            Public ReadOnly Property Price() As Double
                Get
                    Return _price
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Read-only holder whose fields are set once in the constructor; each property just
        ''' returns its field.
        ''' </summary>
        Public Class ProductLine
            Private _code As String
            Private _name As String
            Private _imagePath As String
            Private _tag As String
            Private _category As String
            Private _weight As Double
            Private _width As Double
            Private _height As Double
            Private _depth As Double

            Public Sub New(ByVal codeValue As String, ByVal nameValue As String, ByVal imagePathValue As String, ByVal tagValue As String, ByVal categoryValue As String, ByVal weightValue As Double, ByVal widthValue As Double, ByVal heightValue As Double, ByVal depthValue As Double)
                _code = codeValue
                _name = nameValue
                _imagePath = imagePathValue
                _tag = tagValue
                _category = categoryValue
                _weight = weightValue
                _width = widthValue
                _height = heightValue
                _depth = depthValue
            End Sub

            Public ReadOnly Property Code() As String
                Get
                    Return _code
                End Get
            End Property

            Public ReadOnly Property Name() As String
                Get
                    Return _name
                End Get
            End Property

            Public ReadOnly Property ImagePath() As String
                Get
                    Return _imagePath
                End Get
            End Property

            Public ReadOnly Property Tag() As String
                Get
                    Return _tag
                End Get
            End Property

            Public ReadOnly Property Category() As String
                Get
                    Return _category
                End Get
            End Property

            Public ReadOnly Property Weight() As Double
                Get
                    Return _weight
                End Get
            End Property

            Public ReadOnly Property Width() As Double
                Get
                    Return _width
                End Get
            End Property

            Public ReadOnly Property Height() As Double
                Get
                    Return _height
                End Get
            End Property

            Public ReadOnly Property Depth() As Double
                Get
                    Return _depth
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Read-only holder in the same style, with an enabled flag in place of dimensions.
        ''' </summary>
        Public Class ScheduleItem
            Private _code As String
            Private _name As String
            Private _imagePath As String
            Private _tag As String
            Private _category As String
            Private _isEnabled As Boolean

            Public Sub New(ByVal codeValue As String, ByVal nameValue As String, ByVal imagePathValue As String, ByVal tagValue As String, ByVal categoryValue As String, ByVal isEnabledValue As Boolean)
                _code = codeValue
                _name = nameValue
                _imagePath = imagePathValue
                _tag = tagValue
                _category = categoryValue
                _isEnabled = isEnabledValue
            End Sub

            Public ReadOnly Property Code() As String
                Get
                    Return _code
                End Get
            End Property

            Public ReadOnly Property Name() As String
                Get
                    Return _name
                End Get
            End Property

            Public ReadOnly Property ImagePath() As String
                Get
                    Return _imagePath
                End Get
            End Property

            Public ReadOnly Property Tag() As String
                Get
                    Return _tag
                End Get
            End Property

            Public ReadOnly Property Category() As String
                Get
                    Return _category
                End Get
            End Property

            Public ReadOnly Property IsEnabled() As Boolean
                Get
                    Return _isEnabled
                End Get
            End Property
        End Class
    End Module
End Namespace
