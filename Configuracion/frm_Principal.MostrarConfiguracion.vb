' Loads stored settings into the main form's controls and fields through a series of one-row
' lookups on _dbConnection.ConsultaBD, closing each reader before the next query reuses the
' variable. CargardatosBalanza sets the scale and barcode flags and copies them into check boxes.
' MostrarConfiguracion fills business data, print and tax options, the terminal filter, numbering
' and the server setting, calling UltimoNumFactura, UltimoNumBoleta and CargarCheckDobleNumeracion
' along the way. Several values get a default before their query and keep it when no row comes
' back, and some lookups that find no row issue a write through GrabacionBD.
Imports System.Data.OleDb
Imports App

Partial Public Class frm_Principal
    Inherits System.Windows.Forms.Form

    'F U N C I O N   -- cargar los datos de la balanza y de los codigos de barras
    Public Sub CargardatosBalanza()
        Dim cadenabuscar As String = StringDecoder.GetString(16419)

        ' The flag gets a default first and keeps it when the query returns no row.
        venderConBalanza = IntConstants.GetValue(7152) <> 0

        Dim registro As OleDbDataReader = _dbConnection.ConsultaBD(StringDecoder.GetString(16419))
        If registro.Read Then
            ' Only this one column is compared, against a fixed string; any other value, including
            ' a different case or spacing, takes the Else branch.
            If registro(StringDecoder.GetString(16557)) = StringDecoder.GetString(16414) Then
                venderConBalanza = IntConstants.GetValue(7160) <> 0
            Else
                venderConBalanza = IntConstants.GetValue(7164) <> 0
            End If
        End If
        registro.Close()
        ' The check box is set from the flag after the reader is closed, so it shows the outcome
        ' of the query or the default.
        If venderConBalanza <> 0 Then
            chkBalanza.Checked = IntConstants.GetValue(7168) <> 0
        Else
            chkBalanza.Checked = IntConstants.GetValue(7172) <> 0
        End If

        'codigo code128
        cadenabuscar = StringDecoder.GetString(16568)

        codigocode128 = IntConstants.GetValue(7176) <> 0

        registro = _dbConnection.ConsultaBD(cadenabuscar)
        If registro.Read Then
            If registro(StringDecoder.GetString(16557)) = StringDecoder.GetString(16414) Then
                ' A matching row sets both barcode flags together, so the two settings are read as
                ' exclusive choices.
                codigocode128 = IntConstants.GetValue(7184) <> 0
                codigoean13 = IntConstants.GetValue(7188) <> 0
            End If
        End If
        registro.Close()
        ' Both check boxes follow codigocode128 as it stands here; the EAN13 query below changes
        ' only the two fields, not these boxes.
        If codigocode128 <> 0 Then
            check_code128.Checked = IntConstants.GetValue(7192) <> 0
            check_ean13.Checked = IntConstants.GetValue(7196) <> 0
        Else
            check_code128.Checked = IntConstants.GetValue(7200) <> 0
            check_ean13.Checked = IntConstants.GetValue(7204) <> 0
        End If

        'codigo ean13
        cadenabuscar = StringDecoder.GetString(16700)

        ' This resets codigoean13 before its own query, replacing whatever the Code128 section
        ' left in it.
        codigoean13 = IntConstants.GetValue(7208) <> 0

        registro = _dbConnection.ConsultaBD(cadenabuscar)
        If registro.Read Then
            If registro(StringDecoder.GetString(16557)) = StringDecoder.GetString(16414) Then
                codigoean13 = IntConstants.GetValue(7216) <> 0
                codigocode128 = IntConstants.GetValue(7220) <> 0
            End If
        End If
        registro.Close()

    End Sub

    'F U N C I O N   --- CARGAR LOS DATOS DEL NEGOCIO
    Public Sub MostrarConfiguracion()
        ' _changesAllowed is set here and set again at the end, after every control has been
        ' filled, so it brackets the whole load.
        _changesAllowed = IntConstants.GetValue(7224) <> 0

        'DATOS NEGOCIO
        Dim registro As OleDbDataReader = _dbConnection.ConsultaBD(StringDecoder.GetString(16827))
        If registro.Read Then
            ' IIf evaluates both branches, so the column is read twice; a DBNull becomes an empty
            ' string, and any other value is converted to text on assignment.
            txtnombre.Text = IIf(IsDBNull(registro(StringDecoder.GetString(16228))), "", registro(StringDecoder.GetString(16228)))
            txtDireccion.Text = IIf(IsDBNull(registro(StringDecoder.GetString(16872))), "", registro(StringDecoder.GetString(16872)))
            txtPoblacion.Text = IIf(IsDBNull(registro(StringDecoder.GetString(16891))), "", registro(StringDecoder.GetString(16891)))
            txtProvincia.Text = IIf(IsDBNull(registro(StringDecoder.GetString(16910))), "", registro(StringDecoder.GetString(16910)))
            txtCP.Text = IIf(IsDBNull(registro(StringDecoder.GetString(16929))), "", registro(StringDecoder.GetString(16929)))
            txtCIF.Text = IIf(IsDBNull(registro(StringDecoder.GetString(16934))), "", registro(StringDecoder.GetString(16934)))
            txtTelefono.Text = IIf(IsDBNull(registro(StringDecoder.GetString(16941))), "", registro(StringDecoder.GetString(16941)))
            txtEmail.Text = IIf(IsDBNull(registro(StringDecoder.GetString(16958))), "", registro(StringDecoder.GetString(16958)))
            ' The null test is turned into 1 or 0 and compared with a constant, and And does not
            ' short-circuit, so the length check also runs on a null column, where DBNull's
            ' ToString gives an empty string.
            If If(IsDBNull(registro(StringDecoder.GetString(16969))), 1, 0) = IntConstants.GetValue(7228) And registro(StringDecoder.GetString(16969)).ToString.Length > IntConstants.GetValue(7232) Then
                ' The logo path is the startup folder plus a fixed segment plus the stored file
                ' name; nothing is loaded if that file is missing, and Tag keeps the full path
                ' that was loaded.
                If System.IO.File.Exists(Application.StartupPath & StringDecoder.GetString(16978) & registro(StringDecoder.GetString(16969))) Then
                    piclogo.Load(Application.StartupPath & StringDecoder.GetString(16978) & registro(StringDecoder.GetString(16969)))
                    piclogo.Tag = Application.StartupPath & StringDecoder.GetString(16978) & registro(StringDecoder.GetString(16969))
                End If
            End If
            ' A null copy count falls back to a fixed text value rather than an empty box.
            txtNumCopias.Text = IIf(IsDBNull(registro(StringDecoder.GetString(16993))), StringDecoder.GetString(17026), registro(StringDecoder.GetString(16993)))

            'impresora de tickets, facturas o albaran
            If registro(StringDecoder.GetString(17029)) = (IntConstants.GetValue(7236) <> 0) Then
                optFacturas.Checked = IntConstants.GetValue(7244) <> 0
            ElseIf registro(StringDecoder.GetString(17046)) = (IntConstants.GetValue(7248) <> 0) Then
                optAlbaran.Checked = IntConstants.GetValue(7256) <> 0
            Else
                optTickets.Checked = IntConstants.GetValue(7260) <> 0
            End If

            'tipo iva en factura: incluido o no incluido
            If registro(StringDecoder.GetString(17061)) = (IntConstants.GetValue(7264) <> 0) Then
                optIncluido.Checked = IntConstants.GetValue(7272) <> 0
            Else
                optNoIncluido.Checked = IntConstants.GetValue(7276) <> 0
            End If

            ' These columns are assigned straight to Checked, so each must convert to Boolean; a
            ' DBNull here would raise an InvalidCastException.
            chkContraseñas.Checked = registro(StringDecoder.GetString(17068))
            chkEspDinDep.Checked = registro(StringDecoder.GetString(17099))
            chkPrivacidad.Checked = registro(StringDecoder.GetString(17116))
        End If
        registro.Close()


        'OPCIONES CONFIGURACION
        registro = _dbConnection.ConsultaBD(StringDecoder.GetString(17137) & _dataPath & _dataSource & StringDecoder.GetString(6007))
        If registro.Read Then
            chkAnimaciones.Checked = registro(StringDecoder.GetString(17248))

            _configValue = registro(StringDecoder.GetString(17285))
        End If
        registro.Close()

        'MOSTRAR EL CAMPO FILTRO POR TERMINAL
        chkActivarFiltroTerminal.Visible = IntConstants.GetValue(7280) <> 0
        chkActivarFiltroTerminal.Checked = IntConstants.GetValue(7284) <> 0

        'comprobar el numero de terminales registradas
        registro = _dbConnection.ConsultaBD(StringDecoder.GetString(17302))
        If registro.Read Then
            If registro(StringDecoder.GetString(17438)) > IntConstants.GetValue(7288) Then
                chkActivarFiltroTerminal.Visible = IntConstants.GetValue(7296) <> 0

                ' The count reader is closed before the variable is reused; the Close after the
                ' block then acts on this second reader, or on the first one when the inner branch
                ' is skipped.
                registro.Close()
                registro = _dbConnection.ConsultaBD(StringDecoder.GetString(17465))
                If registro.Read Then
                    If registro(StringDecoder.GetString(12557)) = StringDecoder.GetString(16414) Then
                        chkActivarFiltroTerminal.Checked = IntConstants.GetValue(7304) <> 0
                    End If
                End If
            End If
        End If
        registro.Close()

        'MOSTRAR VARIABLES CONFIGURACION
        'numero incial de facturas
        registro = _dbConnection.ConsultaBD(StringDecoder.GetString(17619))
        If registro.Read Then
            ' No null check here, unlike the boleta number below; the column value is converted to
            ' text directly.
            txtNumFacInicial.Text = registro(StringDecoder.GetString(17736))
        End If
        registro.Close()

        'numero inicial de boletas por numeracion doble
        txtBoletaInicial.Text = StringDecoder.GetString(17026)
        registro = _dbConnection.ConsultaBD(StringDecoder.GetString(17747))
        If registro.Read Then
            ' A null column yields a numeric constant, which is converted to text on assignment.
            txtBoletaInicial.Text = IIf(IsDBNull(registro(StringDecoder.GetString(17736))), IntConstants.GetValue(7308), registro(StringDecoder.GetString(17736)))
        Else
            ' The reader is closed before the write so that no reader is still open while
            ' GrabacionBD runs; the later Close is a second call on the same reader.
            registro.Close()
            _dbConnection.GrabacionBD(StringDecoder.GetString(17862))
        End If
        registro.Close()

        ' Three outcomes: a matching value, any other value, or no row at all, and each sets the
        ' box explicitly.
        registro = _dbConnection.ConsultaBD(StringDecoder.GetString(17992))
        If registro.Read Then
            If registro(StringDecoder.GetString(12557)) = StringDecoder.GetString(16414) Then
                chkCajaDiaria.Checked = IntConstants.GetValue(7316) <> 0
            Else
                chkCajaDiaria.Checked = IntConstants.GetValue(7320) <> 0
            End If
        Else
            chkCajaDiaria.Checked = IntConstants.GetValue(7324) <> 0
        End If
        registro.Close()

        'cargar el boton de contraseña pedir empleado contraseña
        registro = _dbConnection.ConsultaBD(StringDecoder.GetString(18144))
        If registro.Read Then
            If registro(StringDecoder.GetString(12557)) = StringDecoder.GetString(16414) Then
                ChkPedirEmpleado.Checked = IntConstants.GetValue(7332) <> 0
            Else
                ChkPedirEmpleado.Checked = IntConstants.GetValue(7336) <> 0
            End If
        Else
            ChkPedirEmpleado.Checked = IntConstants.GetValue(7340) <> 0
            ' As with the boleta number, a missing row leads to a write after the reader has been
            ' closed.
            registro.Close()
            _dbConnection.GrabacionBD(StringDecoder.GetString(18282))
        End If
        registro.Close()

        registro = _dbConnection.ConsultaBD(StringDecoder.GetString(18438))
        If registro.Read Then
            If registro(StringDecoder.GetString(12557)) = StringDecoder.GetString(16414) Then
                chkBloqueoSinStock.Checked = IntConstants.GetValue(7348) <> 0
            Else
                chkBloqueoSinStock.Checked = IntConstants.GetValue(7352) <> 0
            End If
        Else
            chkBloqueoSinStock.Checked = IntConstants.GetValue(7356) <> 0
        End If
        registro.Close()

        'obtener ultimo numero de factura
        txtUltimoNum.Text = UltimoNumFactura()
        txtUltBoleta.Text = UltimoNumBoleta()

        'comprobar si el archivo del servidor SQLserver existe para saber si esta activado el servidor SQLserver
        If System.IO.File.Exists(Application.StartupPath & StringDecoder.GetString(18584)) = True Then
            chkSqlServer.Checked = IntConstants.GetValue(7360) <> 0
            txtServidorSqlServer.Text = System.IO.File.ReadAllText(Application.StartupPath & StringDecoder.GetString(18584))
        End If

        ' This runs before the flag is set back, so its control updates also fall inside the load.
        CargarCheckDobleNumeracion()
        _changesAllowed = IntConstants.GetValue(7364) <> 0
    End Sub

    'F U N C I O N -- obtener el ultimo numero de factura      1
    Public Function UltimoNumFactura() As Long
        ' The result keeps this default when no row is read; when the column is null, the fallback
        ' string is converted to Long on assignment, which fails if it is not numeric.
        Dim facturafinal As Long = IntConstants.GetValue(7368)
        Dim registro As OleDbDataReader = _dbConnection.ConsultaBD(StringDecoder.GetString(18629))
        If registro.Read Then
            facturafinal = IIf(IsDBNull(registro(StringDecoder.GetString(18730))), StringDecoder.GetString(6013), registro(StringDecoder.GetString(18730)))
        End If
        registro.Close()
        Return facturafinal
    End Function

    ''' <summary>
    ''' Same steps as UltimoNumFactura, with a different query, the same result column and its own
    ''' default.
    ''' </summary>
    Public Function UltimoNumBoleta() As Long
        Dim facturafinal As Long = IntConstants.GetValue(7372)
        Dim registro As OleDbDataReader = _dbConnection.ConsultaBD(StringDecoder.GetString(18743))
        If registro.Read Then
            facturafinal = IIf(IsDBNull(registro(StringDecoder.GetString(18730))), StringDecoder.GetString(6013), registro(StringDecoder.GetString(18730)))
        End If
        registro.Close()
        Return facturafinal
    End Function

End Class
