' Queries a traceability web service through generated SOAP proxies and copies the answer into the
' state of pami. The homologation proxies are used when Modo is iTestHomologacion, and the
' production ones otherwise. Each public function clears the error fields first and calls the
' service with Usuario, Password, TUsuario and TPassword. It can write the response as XML to
' ArchivoXMLRecibido, then fills aaErrores and iaErrorItemCantidad from the response's error list.
' aaTransacciones with aTransaccionItemCantidad is the filter input, so callers load it before the
' first two calls and read results, counts or stored responses afterwards.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System
Imports System.Xml.Serialization
Imports System.Data


Imports Microsoft.VisualBasic
Imports QRCoder
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Mail
Imports System.ServiceModel
Imports Microsoft.VisualBasic.DateAndTime


Imports encriptar_encriptar

Partial Public Class pami



    

    ''' <summary>
    ''' Sends every loaded filter item to getEnviosPropiosAlertados and writes the returned list
    ''' back into aaTransacciones. On success aTransaccionItemCantidad therefore changes meaning,
    ''' from number of filters sent to number of alerts received. Page count and error flag go to
    ''' iaCantPaginas and iaHayError.
    ''' </summary>
    Public Function agetEnviosPropiosAlertados() As Boolean
        ' Stays True unless the response is Nothing or an exception is caught. A response carrying
        ' only service errors still returns True, so callers must also check iaErrorItemCantidad
        ' or iaHayError.
        Dim blnRes As Boolean = True
        Dim l As Integer = 0
        ' Error state is reset on every call, so afterwards it describes only this request;
        ' strArchivoXMLError is not among the fields cleared here.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        iaErrorItemCantidad = 0
        ' ReDim with upper bound -1 produces a zero-length array rather than Nothing, so aaErrores
        ' can be looped over without a null check when no errors arrive.
        ReDim aaErrores(-1)

        ' These two are cleared here and not assigned again anywhere in this function.
        straRespuestaCodigoTransaccion = ""
        iaRespuestaResultado = False

        ' Defaults for a response that omits cantPaginas or hay_error; the Specified checks below
        ' overwrite them only when the element was present.
        iaCantPaginas = 0
        iaHayError = False

        ' Only the exact value iTestHomologacion selects the aanmatTest proxy; every other Modo
        ' value goes to the production branch. That branch repeats this logic with the aanmat
        ' types, so a change here normally needs the same change there.
        If Me.Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try

                Dim filtros() As aTransaccion
                ' Sized from the current aTransaccionItemCantidad: a count of 3 gives ReDim
                ' filtros(2), indices 0 to 2. A count of 0 gives an empty array and the loop does
                ' not run, so the service receives no filter items.
                ReDim filtros(Me.aTransaccionItemCantidad - 1)
                For l = 0 To Me.aTransaccionItemCantidad - 1

                    Me.aIndiceItem = l

                    ' Only the fields copied below are sent; any other data in the aaTransacciones
                    ' items stays local. Each filter is a fresh aTransaccion, so the request does
                    ' not share objects with aaTransacciones.
                    filtros(l) = New aTransaccion
                    filtros(l).idGlobal = aaTransacciones(l).idGlobal
                    filtros(l).gln_informador = aaTransacciones(l).gln_informador
                    filtros(l).gln_origen = aaTransacciones(l).gln_origen
                    filtros(l).gln_destino = aaTransacciones(l).gln_destino
                    filtros(l).gtin = aaTransacciones(l).gtin
                    filtros(l).id_evento = aaTransacciones(l).id_evento
                    filtros(l).fechaOpDesde = aaTransacciones(l).fechaOpDesde
                    filtros(l).fechaOpHasta = aaTransacciones(l).fechaOpHasta
                    filtros(l).fechaTDesde = aaTransacciones(l).fechaTDesde
                    filtros(l).fechatHasta = aaTransacciones(l).fechatHasta
                    filtros(l).fechaVtoDesde = aaTransacciones(l).fechaVtoDesde
                    filtros(l).fechaVtoHasta = aaTransacciones(l).fechaVtoHasta

                    filtros(l).n_remito = aaTransacciones(l).n_remito
                    filtros(l).n_factura = aaTransacciones(l).n_factura
                    filtros(l).idEstado = aaTransacciones(l).idEstado

                Next


                Dim cliente As New aanmatTest

                Dim respuesta As anmatTest.getEnviosPropiosAlertadosResponse
                ' The whole filter array goes in one request with both credential pairs; a SOAP
                ' fault or transport error raised here ends in the outer Catch.
                respuesta = cliente.getEnviosPropiosAlertados(filtros, Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)

                ' The file holds respuesta re-serialized by XmlSerializer, not the bytes received, so
                ' elements the proxy type does not map do not appear. An existing file is
                ' overwritten. A failure here only sets strArchivoXMLError and the response is
                ' still processed.
                If Me.ArchivoXMLRecibido <> "" Then
                    Dim Serializer As XmlSerializer
                    Dim objStreamWriter As StreamWriter

                    Try
                        Serializer = New XmlSerializer(GetType(anmatTest.getEnviosPropiosAlertadosResponse))
                        objStreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)

                        Serializer.Serialize(objStreamWriter, respuesta)

                        objStreamWriter.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try

                End If

                ' From here on the count describes the response, not the filters; it stays 0 when
                ' the response, its [return] or its list is Nothing.
                Me.aTransaccionItemCantidad = 0

                ' A Nothing response returns False without touching the error list, so
                ' iaErrorItemCantidad and iUltimoNumeroError both stay 0.
                If respuesta Is Nothing Then
                    blnRes = False
                Else
                    ' An empty [return] still counts as success because blnRes keeps its initial
                    ' True.
                    If respuesta.[return] Is Nothing Then
                    Else

                        blnRes = True

                        ' The Specified flags follow the XmlSerializer convention for optional
                        ' value-type elements: True only when the element was present in the
                        ' reply, otherwise the reset defaults stay.
                        If respuesta.[return].cantPaginasSpecified Then

                            Me.iaCantPaginas = respuesta.[return].cantPaginas
                        End If
                        If respuesta.[return].hay_errorSpecified Then

                            Me.iaHayError = respuesta.[return].hay_error
                        End If

                        If respuesta.[return].errores Is Nothing Then

                        Else

                            ' Example: three errors give iaErrorItemCantidad 3 and ReDim
                            ' aaErrores(2); an empty errores array gives ReDim aaErrores(-1), a
                            ' zero-length array.
                            Me.iaErrorItemCantidad = respuesta.[return].errores.Length

                            ReDim Me.aaErrores(Me.iaErrorItemCantidad - 1)
                            For l = 0 To respuesta.[return].errores.Length - 1

                                Me.aaErrores(l).codigo = respuesta.[return].errores(l)._c_error
                                Me.aaErrores(l).descripcion = respuesta.[return].errores(l)._d_error
                            Next

                        End If


                        ' A reply without a list leaves the count at 0, while aaTransacciones
                        ' still holds the filter items loaded before the call.
                        If respuesta.[return].list Is Nothing Then
                            Me.aTransaccionItemCantidad = 0
                        Else
                            ' aaTransacciones is not resized here, so it must already have at
                            ' least list.Length slots; otherwise the index fails and the Catch
                            ' sets the count back to 0. Fields not assigned in this loop, such as
                            ' idGlobal, gln_informador or the date ranges, keep whatever the
                            ' filter item at that index held. Slots past list.Length also keep
                            ' their earlier contents.
                            Me.aTransaccionItemCantidad = respuesta.[return].list.Length

                            For l = 0 To respuesta.[return].list.Length - 1
                                Me.aaTransacciones(l).gln_destino = respuesta.[return].list(l)._gln_destino
                                Me.aaTransacciones(l).gln_origen = respuesta.[return].list(l)._gln_origen
                                Me.aaTransacciones(l).gtin = respuesta.[return].list(l)._gtin
                                ' When the reply omits the state, an empty string is stored, so
                                ' the idEstado used as a filter does not remain looking like a
                                ' result.
                                If respuesta.[return].list(l)._id_estadoSpecified Then
                                    Me.aaTransacciones(l).idEstado = respuesta.[return].list(l)._id_estado
                                Else
                                    Me.aaTransacciones(l).idEstado = ""
                                End If
                                If respuesta.[return].list(l)._id_transaccion_global Then
                                    Me.aaTransacciones(l).id_transaccion_global = respuesta.[return].list(l)._id_transaccion_global

                                Else
                                    Me.aaTransacciones(l).id_transaccion_global = ""
                                End If
                                Me.aaTransacciones(l).id_transaccion = respuesta.[return].list(l)._id_transaccion
                                Me.aaTransacciones(l).d_evento = respuesta.[return].list(l)._d_evento
                                Me.aaTransacciones(l).f_evento = respuesta.[return].list(l)._f_evento
                                Me.aaTransacciones(l).lote = respuesta.[return].list(l)._lote
                                Me.aaTransacciones(l).n_remito = respuesta.[return].list(l)._n_remito
                                Me.aaTransacciones(l).nombre = respuesta.[return].list(l)._nombre
                                Me.aaTransacciones(l).numero_serial = respuesta.[return].list(l)._numero_serial
                                Me.aaTransacciones(l).razon_social_destino = respuesta.[return].list(l)._razon_social_destino
                                Me.aaTransacciones(l).razon_social_origen = respuesta.[return].list(l)._razon_social_origen
                                If respuesta.[return].list(l)._id_detalle_eventoSpecified Then
                                    Me.aaTransacciones(l).id_detalle_evento = respuesta.[return].list(l)._id_detalle_evento
                                Else
                                    Me.aaTransacciones(l).id_detalle_evento = respuesta.[return].list(l)._id_detalle_evento
                                End If

                                Me.aaTransacciones(l).vencimiento = respuesta.[return].list(l)._vencimiento


                            Next

                        End If

                    End If
                  
                End If

            Catch ex As Exception
                ' Any exception from the request or from the copy loops lands here. The count
                ' becomes 0 and iUltimoNumeroError 1, but aaErrores keeps whatever was copied
                ' before the failure.
                Me.aTransaccionItemCantidad = 0
                blnRes = False
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = ex.Message
            End Try
        Else
            ' Production branch: same filter copy and parsing as above, with the aanmat proxy and
            ' the anmat response types.
            Try

                Dim filtros() As aTransaccion
                ReDim filtros(Me.aTransaccionItemCantidad - 1)
                For l = 0 To Me.aTransaccionItemCantidad - 1

                    Me.aIndiceItem = l

                    filtros(l) = New aTransaccion
                    filtros(l).idGlobal = aaTransacciones(l).idGlobal
                    filtros(l).gln_informador = aaTransacciones(l).gln_informador
                    filtros(l).gln_origen = aaTransacciones(l).gln_origen
                    filtros(l).gln_destino = aaTransacciones(l).gln_destino
                    filtros(l).gtin = aaTransacciones(l).gtin
                    filtros(l).id_evento = aaTransacciones(l).id_evento
                    filtros(l).fechaOpDesde = aaTransacciones(l).fechaOpDesde
                    filtros(l).fechaOpHasta = aaTransacciones(l).fechaOpHasta
                    filtros(l).fechaTDesde = aaTransacciones(l).fechaTDesde
                    filtros(l).fechatHasta = aaTransacciones(l).fechatHasta
                    filtros(l).fechaVtoDesde = aaTransacciones(l).fechaVtoDesde
                    filtros(l).fechaVtoHasta = aaTransacciones(l).fechaVtoHasta

                    filtros(l).n_remito = aaTransacciones(l).n_remito
                    filtros(l).n_factura = aaTransacciones(l).n_factura
                    filtros(l).idEstado = aaTransacciones(l).idEstado

                Next


                Dim cliente As New aanmat

                Dim respuesta As anmat.getEnviosPropiosAlertadosResponse
                ' Same arguments and order as the homologation request, sent to the production
                ' client.
                respuesta = cliente.getEnviosPropiosAlertados(filtros, Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)

                If Me.ArchivoXMLRecibido <> "" Then
                    Dim Serializer As XmlSerializer
                    Dim objStreamWriter As StreamWriter

                    Try
                        Serializer = New XmlSerializer(GetType(anmat.getEnviosPropiosAlertadosResponse))
                        objStreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)

                        Serializer.Serialize(objStreamWriter, respuesta)

                        objStreamWriter.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try

                End If

                ' Reset so that aTransaccionItemCantidad counts received alerts, as in the test
                ' branch.
                Me.aTransaccionItemCantidad = 0

                If respuesta Is Nothing Then
                    blnRes = False

                Else
                    ' An empty [return] leaves blnRes True here as well.
                    If respuesta.[return] Is Nothing Then
                    Else

                        blnRes = True

                        If respuesta.[return].cantPaginasSpecified Then

                            Me.iaCantPaginas = respuesta.[return].cantPaginas
                        End If
                        If respuesta.[return].hay_errorSpecified Then

                            Me.iaHayError = respuesta.[return].hay_error
                        End If

                        If respuesta.[return].errores Is Nothing Then

                        Else

                            Me.iaErrorItemCantidad = respuesta.[return].errores.Length

                            ReDim Me.aaErrores(Me.iaErrorItemCantidad - 1)
                            For l = 0 To respuesta.[return].errores.Length - 1

                                Me.aaErrores(l).codigo = respuesta.[return].errores(l)._c_error
                                Me.aaErrores(l).descripcion = respuesta.[return].errores(l)._d_error
                            Next

                        End If


                        If respuesta.[return].list Is Nothing Then
                            Me.aTransaccionItemCantidad = 0
                        Else
                            ' Same in-place overwrite as the test branch: slots past list.Length
                            ' and fields not assigned below keep their earlier contents.
                            Me.aTransaccionItemCantidad = respuesta.[return].list.Length

                            For l = 0 To respuesta.[return].list.Length - 1
                                Me.aaTransacciones(l).gln_destino = respuesta.[return].list(l)._gln_destino
                                Me.aaTransacciones(l).gln_origen = respuesta.[return].list(l)._gln_origen
                                Me.aaTransacciones(l).gtin = respuesta.[return].list(l)._gtin
                                If respuesta.[return].list(l)._id_estadoSpecified Then
                                    Me.aaTransacciones(l).idEstado = respuesta.[return].list(l)._id_estado
                                Else
                                    Me.aaTransacciones(l).idEstado = ""
                                End If
                                If respuesta.[return].list(l)._id_transaccion_global Then
                                    Me.aaTransacciones(l).id_transaccion_global = respuesta.[return].list(l)._id_transaccion_global

                                Else
                                    Me.aaTransacciones(l).id_transaccion_global = ""
                                End If
                                Me.aaTransacciones(l).id_transaccion = respuesta.[return].list(l)._id_transaccion
                                Me.aaTransacciones(l).d_evento = respuesta.[return].list(l)._d_evento
                                Me.aaTransacciones(l).f_evento = respuesta.[return].list(l)._f_evento
                                Me.aaTransacciones(l).lote = respuesta.[return].list(l)._lote
                                Me.aaTransacciones(l).n_remito = respuesta.[return].list(l)._n_remito
                                Me.aaTransacciones(l).nombre = respuesta.[return].list(l)._nombre
                                Me.aaTransacciones(l).numero_serial = respuesta.[return].list(l)._numero_serial
                                Me.aaTransacciones(l).razon_social_destino = respuesta.[return].list(l)._razon_social_destino
                                Me.aaTransacciones(l).razon_social_origen = respuesta.[return].list(l)._razon_social_origen
                                If respuesta.[return].list(l)._id_detalle_eventoSpecified Then
                                    Me.aaTransacciones(l).id_detalle_evento = respuesta.[return].list(l)._id_detalle_evento
                                Else
                                    Me.aaTransacciones(l).id_detalle_evento = respuesta.[return].list(l)._id_detalle_evento
                                End If

                                Me.aaTransacciones(l).vencimiento = respuesta.[return].list(l)._vencimiento


                            Next

                        End If

                    End If
                   
                End If

            Catch ex As Exception
                ' Same failure outcome as the test branch: no results, False, error number 1 and
                ' the exception message.
                Me.aTransaccionItemCantidad = 0
                blnRes = False
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = ex.Message
            End Try
        End If

        ' The only False outcomes from either branch are a Nothing response or a caught exception.
        Return blnRes

    End Function

    ''' <summary>
    ''' Sends one transaction query built from the first loaded filter item. The whole typed
    ''' response is kept in atRespuestaTransacciones or apRespuestaTransacciones rather than copying
    ''' rows into aaTransacciones. Only the service's error list is unpacked into aaErrores.
    ''' </summary>
    Public Function pgetTransaccionesWS() As Boolean
        Dim blnRes As Boolean = True
        Dim l As Integer = 0
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        iaErrorItemCantidad = 0
        ReDim aaErrores(-1)

        straRespuestaCodigoTransaccion = ""
        iaRespuestaResultado = False

        If Me.Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then

            ' Only the test-side result is cleared in this branch, so apRespuestaTransacciones
            ' keeps whatever an earlier production call left. The production branch likewise
            ' leaves this field untouched.
            atRespuestaTransacciones = Nothing

            Try


                Dim cliente As New ppanmattest

                ' Unlike the other two functions, this one sets a send timeout on the client from
                ' aTimeOut before the request.
                cliente.isendtimeout = Me.aTimeOut

                Dim filtros() As aTransaccion

                ReDim filtros(aTransaccionItemCantidad() - 1)
                For l = 0 To Me.aTransaccionItemCantidad - 1

                    Me.aIndiceItem = l

                    ' This filter carries more fields than the one in agetEnviosPropiosAlertados,
                    ' including id_transaccion, idProvincia, idLocalidad, lote, offset, orderby,
                    ' numero_serial, pedido, idEstadoTransaccion and pagina. It does not carry
                    ' idGlobal, and id_evento is assigned twice with the same value.
                    filtros(l) = New aTransaccion
                    filtros(l).gln_informador = aaTransacciones(l).gln_informador
                    filtros(l).gln_origen = aaTransacciones(l).gln_origen
                    filtros(l).gln_destino = aaTransacciones(l).gln_destino
                    filtros(l).gtin = aaTransacciones(l).gtin
                    filtros(l).id_evento = aaTransacciones(l).id_evento
                    filtros(l).fechaOpDesde = aaTransacciones(l).fechaOpDesde
                    filtros(l).fechaOpHasta = aaTransacciones(l).fechaOpHasta
                    filtros(l).fechaTDesde = aaTransacciones(l).fechaTDesde
                    filtros(l).fechatHasta = aaTransacciones(l).fechatHasta
                    filtros(l).fechaVtoDesde = aaTransacciones(l).fechaVtoDesde
                    filtros(l).fechaVtoHasta = aaTransacciones(l).fechaVtoHasta
                    filtros(l).id_evento = aaTransacciones(l).id_evento
                    filtros(l).id_transaccion = aaTransacciones(l).id_transaccion
                    filtros(l).idProvincia = aaTransacciones(l).idProvincia
                    filtros(l).idLocalidad = aaTransacciones(l).idLocalidad
                    filtros(l).lote = aaTransacciones(l).lote
                    filtros(l).offset = aaTransacciones(l).offset
                    filtros(l).orderby = aaTransacciones(l).orderby
                    filtros(l).n_remito = aaTransacciones(l).n_remito
                    filtros(l).numero_serial = aaTransacciones(l).numero_serial
                    filtros(l).pedido = aaTransacciones(l).pedido
                    filtros(l).idEstadoTransaccion = aaTransacciones(l).idEstadoTransaccion
                    filtros(l).idEstado = aaTransacciones(l).idEstado

                    filtros(l).pagina = aaTransacciones(l).pagina

                Next

                Dim respuesta As panmatTest.getTransaccionesWSResponse


                ' Only the first filter item is sent, even though the whole list is copied above.
                ' With aTransaccionItemCantidad at 0, filtros is empty and filtros(0) throws. The call
                ' then ends in the Catch with False and error number 1.
                respuesta = cliente.getTransaccionesWS(filtros(0), Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword, Me.ArchivoXMLEnviado)

                If Me.ArchivoXMLRecibido <> "" Then
                    Dim Serializer As XmlSerializer
                    Dim objStreamWriter As StreamWriter

                    Try
                        ' The type given to XmlSerializer must match the proxy response type of
                        ' this branch, panmatTest here and panmat in production.
                        Serializer = New XmlSerializer(GetType(panmatTest.getTransaccionesWSResponse))
                        objStreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)

                        Serializer.Serialize(objStreamWriter, respuesta)

                        objStreamWriter.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try

                End If

                ' Set to 0 and not raised again in this function, because the rows stay inside the
                ' stored response; callers read them from atRespuestaTransacciones, not
                ' aaTransacciones.
                Me.aTransaccionItemCantidad = 0

                If respuesta Is Nothing Then
                    blnRes = False
                Else

                    ' Stored before [return] is checked, so the caller gets the response object
                    ' even when [return] is Nothing. With a Nothing response the field stays
                    ' Nothing from the reset above.
                    Me.atRespuestaTransacciones = respuesta

                    ' A missing [return] leaves blnRes True with no errors recorded.
                    If respuesta.[return] Is Nothing Then

                    Else

                        If respuesta.[return].errores Is Nothing Then

                        Else

                            Me.iaErrorItemCantidad = respuesta.[return].errores.Length

                            ReDim Me.aaErrores(Me.iaErrorItemCantidad - 1)
                            For l = 0 To respuesta.[return].errores.Length - 1

                                ' The panmat proxy types expose c_error and d_error without the
                                ' leading underscore used by the anmat types in
                                ' agetEnviosPropiosAlertados.
                                Me.aaErrores(l).codigo = respuesta.[return].errores(l).c_error
                                Me.aaErrores(l).descripcion = respuesta.[return].errores(l).d_error
                            Next

                        End If
                        
                    End If
                End If
                
            Catch ex As Exception
                ' If the exception happens before the response is stored, atRespuestaTransacciones
                ' remains Nothing from the reset, so callers can test it for Nothing after a False
                ' result.
                blnRes = False
                Me.aTransaccionItemCantidad = 0
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = ex.Message
            End Try

        Else
            ' Production counterpart: clears apRespuestaTransacciones and uses the ppanmat and
            ' panmat types, otherwise following the test branch.
            apRespuestaTransacciones = Nothing

            Try


                Dim cliente As New ppanmat

                ' Same timeout source as the test client.
                cliente.isendtimeout = Me.aTimeOut

                Dim filtros() As aTransaccion

                ReDim filtros(aTransaccionItemCantidad() - 1)
                For l = 0 To Me.aTransaccionItemCantidad - 1

                    Me.aIndiceItem = l

                    filtros(l) = New aTransaccion
                    filtros(l).gln_informador = aaTransacciones(l).gln_informador
                    filtros(l).gln_origen = aaTransacciones(l).gln_origen
                    filtros(l).gln_destino = aaTransacciones(l).gln_destino
                    filtros(l).gtin = aaTransacciones(l).gtin
                    filtros(l).id_evento = aaTransacciones(l).id_evento
                    filtros(l).fechaOpDesde = aaTransacciones(l).fechaOpDesde
                    filtros(l).fechaOpHasta = aaTransacciones(l).fechaOpHasta
                    filtros(l).fechaTDesde = aaTransacciones(l).fechaTDesde
                    filtros(l).fechatHasta = aaTransacciones(l).fechatHasta
                    filtros(l).fechaVtoDesde = aaTransacciones(l).fechaVtoDesde
                    filtros(l).fechaVtoHasta = aaTransacciones(l).fechaVtoHasta
                    filtros(l).id_evento = aaTransacciones(l).id_evento
                    filtros(l).id_transaccion = aaTransacciones(l).id_transaccion
                    filtros(l).idProvincia = aaTransacciones(l).idProvincia
                    filtros(l).idLocalidad = aaTransacciones(l).idLocalidad
                    filtros(l).lote = aaTransacciones(l).lote
                    filtros(l).offset = aaTransacciones(l).offset
                    filtros(l).orderby = aaTransacciones(l).orderby
                    filtros(l).n_remito = aaTransacciones(l).n_remito
                    filtros(l).numero_serial = aaTransacciones(l).numero_serial
                    filtros(l).pedido = aaTransacciones(l).pedido
                    filtros(l).idEstadoTransaccion = aaTransacciones(l).idEstadoTransaccion
                    filtros(l).idEstado = aaTransacciones(l).idEstado

                    filtros(l).pagina = aaTransacciones(l).pagina

                Next

                Dim respuesta As panmat.getTransaccionesWSResponse


                ' As in the test branch, only filtros(0) goes to the service, so at least one filter
                ' item must be loaded first.
                respuesta = cliente.getTransaccionesWS(filtros(0), Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword, Me.ArchivoXMLEnviado)

                If Me.ArchivoXMLRecibido <> "" Then
                    Dim Serializer As XmlSerializer
                    Dim objStreamWriter As StreamWriter

                    Try
                        Serializer = New XmlSerializer(GetType(panmat.getTransaccionesWSResponse))
                        objStreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)

                        Serializer.Serialize(objStreamWriter, respuesta)

                        objStreamWriter.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try

                End If

                Me.aTransaccionItemCantidad = 0

                If respuesta Is Nothing Then
                    blnRes = False
                Else

                    ' The production result that callers read instead of aaTransacciones.
                    Me.apRespuestaTransacciones = respuesta

                    If respuesta.[return] Is Nothing Then

                    Else

                        If respuesta.[return].errores Is Nothing Then

                        Else

                            Me.iaErrorItemCantidad = respuesta.[return].errores.Length

                            ReDim Me.aaErrores(Me.iaErrorItemCantidad - 1)
                            For l = 0 To respuesta.[return].errores.Length - 1

                                Me.aaErrores(l).codigo = respuesta.[return].errores(l).c_error
                                Me.aaErrores(l).descripcion = respuesta.[return].errores(l).d_error
                            Next

                        End If

                    End If
                End If

            Catch ex As Exception
                ' As in the test branch, apRespuestaTransacciones stays Nothing when the failure
                ' came before it was stored.
                blnRes = False
                Me.aTransaccionItemCantidad = 0
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = ex.Message
            End Try
         End If

        ' blnRes is False only for a Nothing response or a caught exception.
        Return blnRes
    End Function

    ''' <summary>
    ''' Calls getCatalogoElectronicoByGLN with the five arguments passed straight through, ahead of
    ''' the credentials; no filter list or timeout is used. The typed response is kept in
    ''' atRespuestaCatalogoByGLN or apRespuestaCatalogoByGLN. aTransaccionItemCantidad receives only
    ''' the number of agents returned.
    ''' </summary>
    Public Function pgetCatalogoElectronicoByGLN(ByVal strGLN As String, ByVal strCuit As String, ByVal strDescripcion As String, ByVal nidTipoAgente As Integer, ByVal nidProvincia As Integer) As Boolean
        Dim blnRes As Boolean = True
        Dim l As Integer = 0
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        iaErrorItemCantidad = 0
        ReDim aaErrores(-1)

        straRespuestaCodigoTransaccion = ""
        iaRespuestaResultado = False

        If Me.Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            ' Cleared first so a failed call never leaves a previous catalogue result in place.
            atRespuestaCatalogoByGLN = Nothing
            Try

                Dim cliente As New ppanmattest

                Dim respuesta As panmatTest.getCatalogoElectronicoByGLNResponse
                respuesta = cliente.getCatalogoElectronicoByGLN(strGLN, strCuit, strDescripcion, nidTipoAgente, nidProvincia, Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)

                If Me.ArchivoXMLRecibido <> "" Then
                    Dim Serializer As XmlSerializer
                    Dim objStreamWriter As StreamWriter

                    Try
                        Serializer = New XmlSerializer(GetType(panmatTest.getCatalogoElectronicoByGLNResponse))
                        objStreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)

                        Serializer.Serialize(objStreamWriter, respuesta)

                        objStreamWriter.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try


                End If
                ' Assigned before the Nothing test and regardless of whether the file write
                ' failed. This field is therefore Nothing exactly when the service returned
                ' Nothing or an exception came before this line.
                atRespuestaCatalogoByGLN = respuesta
                Me.aTransaccionItemCantidad = 0
                If respuesta Is Nothing Then
                    blnRes = False


                Else
                    If respuesta.[return] Is Nothing Then
                    Else
                        ' The error list in this response is named erroresWS; its items are copied
                        ' the same way as in the other functions.
                        If respuesta.[return].erroresWS Is Nothing Then

                        Else

                            Me.iaErrorItemCantidad = respuesta.[return].erroresWS.Length

                            ReDim Me.aaErrores(Me.iaErrorItemCantidad - 1)

                            For l = 0 To respuesta.[return].erroresWS.Length - 1

                                Me.aaErrores(l).codigo = respuesta.[return].erroresWS(l).c_error
                                Me.aaErrores(l).descripcion = respuesta.[return].erroresWS(l).d_error
                            Next

                        End If
                        ' Only the number of agents is kept: five entries in lstAgentes give
                        ' aTransaccionItemCantidad 5, and the agent data itself is read from the
                        ' stored response. A missing list gives 0 and still returns True.
                        If respuesta.[return].lstAgentes Is Nothing Then
                            Me.aTransaccionItemCantidad = 0
                        Else
                            ' blnRes is already True at this point, so this assignment does not
                            ' change the result.
                            blnRes = True
                            Me.aTransaccionItemCantidad = respuesta.[return].lstAgentes.Length
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Same failure handling as the other functions; here a count of 0 means no agents.
                blnRes = False
                Me.aTransaccionItemCantidad = 0
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = ex.Message
            End Try
        Else
            ' Production branch with the ppanmat and panmat types, storing into
            ' apRespuestaCatalogoByGLN.
            apRespuestaCatalogoByGLN = Nothing
            Try

                Dim cliente As New ppanmat

                Dim respuesta As panmat.getCatalogoElectronicoByGLNResponse
                respuesta = cliente.getCatalogoElectronicoByGLN(strGLN, strCuit, strDescripcion, nidTipoAgente, nidProvincia, Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)

                If Me.ArchivoXMLRecibido <> "" Then
                    Dim Serializer As XmlSerializer
                    Dim objStreamWriter As StreamWriter

                    Try
                        Serializer = New XmlSerializer(GetType(panmat.getCatalogoElectronicoByGLNResponse))
                        objStreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)

                        Serializer.Serialize(objStreamWriter, respuesta)

                        objStreamWriter.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try


                End If
                ' Same ordering as the test branch: the response is stored before the Nothing
                ' check.
                apRespuestaCatalogoByGLN = respuesta
                Me.aTransaccionItemCantidad = 0
                If respuesta Is Nothing Then
                    blnRes = False


                Else
                    If respuesta.[return] Is Nothing Then
                    Else
                        If respuesta.[return].erroresWS Is Nothing Then

                        Else

                            Me.iaErrorItemCantidad = respuesta.[return].erroresWS.Length

                            ReDim Me.aaErrores(Me.iaErrorItemCantidad - 1)

                            For l = 0 To respuesta.[return].erroresWS.Length - 1

                                Me.aaErrores(l).codigo = respuesta.[return].erroresWS(l).c_error
                                Me.aaErrores(l).descripcion = respuesta.[return].erroresWS(l).d_error
                            Next

                        End If
                        If respuesta.[return].lstAgentes Is Nothing Then
                            Me.aTransaccionItemCantidad = 0
                        Else
                            blnRes = True
                            ' Count of returned agents; the agents stay in
                            ' apRespuestaCatalogoByGLN.
                            Me.aTransaccionItemCantidad = respuesta.[return].lstAgentes.Length
                        End If
                    End If
                End If
            Catch ex As Exception
                blnRes = False
                Me.aTransaccionItemCantidad = 0
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = ex.Message
            End Try
        End If

        ' False only for a Nothing response or a caught exception; service errors alone still
        ' return True.
        Return blnRes

    End Function

End Class
