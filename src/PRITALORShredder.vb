Imports System.Text
Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' Each instance wipes the file named in its constructor, and the public method called chooses the
''' pattern sequence. The methods share ByteArray and fStream, so only one should run at a time per
''' instance. Pause and Abandon are Shared and act on every instance at once.
''' </summary>
Public Class PRITALORShredder

    ''' <summary>
    ''' While True, every fill loop spins on Application.DoEvents at the current byte. Nothing in
    ''' this class clears it, so code reached through the message pump has to clear it, or the wipe
    ''' never resumes.
    ''' </summary>
    Public Shared Pause As Boolean
    ''' <summary>
    ''' Checked once per byte. When True, the current pass stops before its buffer is written, the
    ''' file is not deleted, and Canceled is raised. Passes already written stay on disk. This class
    ''' never sets it back to False, so it must be cleared before another wipe, or the next wipe
    ''' cancels on its first byte.
    ''' </summary>
    Public Shared Abandon As Boolean

    ''' <summary>
    ''' Fixes which file's length sizes every buffer. The Path passed to each wipe method is the
    ''' file actually written and deleted, so both must name the same file for the overwrite to
    ''' cover it exactly.
    ''' </summary>
    Private fInfo As IO.FileInfo
    ''' <summary>
    ''' Replaced on every EscribeBuffer call and closed before that call returns.
    ''' </summary>
    Private fStream As FileStream
    ''' <summary>
    ''' Holds one whole pass, one byte per file byte. The file must therefore fit in a single byte
    ''' array; a larger length makes the ReDim throw, which ends as ErrorProcess.
    ''' </summary>
    Private ByteArray() As Byte

    'Generador criptografico para los bytes aleatorios
    Private Shared ReadOnly Generador As RandomNumberGenerator = RandomNumberGenerator.Create()

    ''' <summary>
    ''' Only records the path. A missing file shows up later, when Length is read inside a wipe
    ''' method's Try, and is reported through ErrorProcess.
    ''' </summary>
    Public Sub New(ByVal Path As String)
        'Constructor de la clase
        fInfo = New FileInfo(Path)
    End Sub

#Region " Variables Publicas de Tipo Evento a Capturar "

    ''' <summary>
    ''' Delegado para el evento de captura de error.
    ''' </summary>
    Public Delegate Sub ErrorProcessEventHandler(ByVal Path As String)

    ''' <summary>
    ''' Evento para capturar errores en el proceso.
    ''' </summary>
    Public Event ErrorProcess As ErrorProcessEventHandler


    ''' <summary>
    ''' Delegado para el evento de captura de final de proceso.
    ''' </summary>
    Public Delegate Sub FinishEventHandler()

    ''' <summary>
    ''' Evento para capturar el final del proceso.
    ''' </summary>
    Public Event Finish As FinishEventHandler


    ''' <summary>
    ''' Delegado para el evento de progreso.
    ''' </summary>
    Public Delegate Sub ProcessEventHandler(ByVal Current As Byte)

    ''' <summary>
    ''' Evento que captura el progreso del proceso.
    ''' </summary>
    Public Event Process As ProcessEventHandler


    ''' <summary>
    ''' Delegado para el evento de captura del evento de cancelacion de proceso.
    ''' </summary>
    Public Delegate Sub CanceledEventHandler()

    ''' <summary>
    ''' Evento que captura el evento de cancelacion del proceso.
    ''' </summary>
    Public Event Canceled As CanceledEventHandler

#End Region

#Region "Metodos Relacionados al Borrado Seguro"

    ''' <summary>
    ''' Britania (UK).
    ''' </summary>
    Public Sub British_HMG_IS5_Base_Line(ByVal Path As String)

        ' One pass of zeros, then a permanent delete. Any exception in here, such as a missing
        ' file, a buffer too large to allocate, or a file held open elsewhere, becomes
        ' ErrorProcess(Path) with no Finish. Whatever was written before the failure stays on
        ' disk. An empty file gives an empty buffer, an empty write and a delete.
        Try

            'Array de Bytes
            ReDim ByteArray(fInfo.Length - 1)

            'Variable para Seguimiento del Proceso
            Dim Process As Byte = 1

            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            ' Lets the form process the 0 report before the byte loop takes over this thread.
            Application.DoEvents()


            'Pasada 1.
            '--------------------------------

            'Llenamos el Buffer con Ceros: 0
            For index As Long = 0 To fInfo.Length - 1

                ' A freshly ReDim'd array is already all zeros. The loop still runs so that pause,
                ' cancel and progress are handled per byte.
                ByteArray(index) = 0

                ' Pumping messages here is what lets a handler on this thread clear Pause. Without
                ' it the loop could never end.
                While Pause
                    Application.DoEvents()
                End While

                ' Exit Try skips the write and the delete and lands on the Abandon check after End
                ' Try, which raises Canceled.
                If Abandon = True Then Exit Try

                'Informamos al usuario del Estado del Proceso
                If index = CInt(fInfo.Length / 100 * Process) Then
                    ' Process is raised after it is incremented, so reports run 2, 3, … 100. With
                    ' a 1000-byte file the check fires at index 10, 20, … 990, and the last report
                    ' is 100 at index 990.
                    Process += 1
                    RaiseEvent Process(Process)
                End If
            Next

            'Escribimos en el Archivo
            EscribeBuffer(Path, ByteArray)
            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)

            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()
            ' Gives Finish handlers a chance to repaint before control returns to the caller.
            Application.DoEvents()

        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal
            RaiseEvent ErrorProcess(Path)
            ' Leaving here keeps an error from also being reported as a cancel.
            Exit Sub
        End Try

        'Cancelado por el Usuario
        If Abandon Then
            ' Reached with Abandon set only through Exit Try. After a normal finish Abandon is
            ' still False and no Canceled follows Finish.
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Rusia (RU)
    ''' </summary>
    Public Sub Russian_GOST_P50739(ByVal Path As String)


        ' One pass of random bytes, each drawn separately through RandomByte from the shared
        ' cryptographic generator, then a permanent delete. Error and cancel handling match
        ' British_HMG_IS5_Base_Line.
        Try

            'Array de Bytes
            ReDim ByteArray(fInfo.Length - 1)

            'Variable para Seguimiento del Proceso
            Dim Process As Byte = 1

            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            Application.DoEvents()


            'Pasada 1.
            '--------------------------------

            'Llenamos el Buffer con BYTES Aleatorios
            For index As Long = 0 To fInfo.Length - 1

                'Llenamos la posicion esima del Array con un valor randómico.
                ByteArray(index) = RandomByte(0, 255)

                While Pause
                    Application.DoEvents()
                End While

                If Abandon = True Then Exit Try

                'Informamos al usuario del Estado del Proceso
                If index = CInt(fInfo.Length / 100 * Process) Then
                    Process += 1
                    RaiseEvent Process(Process)
                End If
            Next

            'Escribimos en el Archivo
            EscribeBuffer(Path, ByteArray)

            'Liberamos memoria
            ByteArray = Nothing

            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)

            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()
            Application.DoEvents()

        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal
            RaiseEvent ErrorProcess(Path)
            Exit Sub
        End Try

        'Cancelado por el Usuario
        If Abandon Then
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Estados Unidos (US)
    ''' US Air Force 5020
    ''' </summary>
    Public Sub US_Air_Force_5020(ByVal Path As String)

        ' Three passes, 0, 255 and 170, in that order. Each pass fills the whole buffer and writes
        ' it over the file from offset 0. A fresh zeroed buffer is then allocated for the next
        ' pass. The delete happens only after all three writes succeed.
        Try

            'Array de Bytes
            ReDim ByteArray(fInfo.Length - 1)

            'Variable para Seguimiento del Proceso
            Dim Process As Byte = 1

            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            Application.DoEvents()

            ' p selects the pattern and also feeds the progress divisor 100 / 3 * p.
            For p As Long = 1 To 3

                Select Case p

                    Case 1 'Pasada 1.
                        '------------------------------

                        'Llenamos el Buffer con Ceros: 0
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 0

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 3 * p) * Process) Then
                                ' Process carries over from pass to pass, and the divisor 100 / 3
                                ' * p shrinks the spacing so the counter keeps climbing toward
                                ' 100. With a 3000-byte file, pass 1 fires every 90 bytes up to
                                ' 34. Pass 2 fires every 45 bytes, first at index 1530 (45 × 34),
                                ' up to 67. Pass 3 fires every 30 bytes, first at index 2010, and
                                ' ends at 100.
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 2 'Pasada 2.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 1
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 255

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 3 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 3 'Pasada 3.
                        '------------------------------

                        'Llenamos el Buffer con: 10101010
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 170

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 3 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                End Select

            Next

            'Liberamos memoria
            ByteArray = Nothing

            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)
            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()
            Application.DoEvents()

        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal
            RaiseEvent ErrorProcess(Path)
            Exit Sub
        End Try

        'Cancelado por el Usuario
        If Abandon Then
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Britania (UK)
    ''' HMG IS5 (Enhanced)
    ''' </summary>
    Public Sub British_HMG_IS5_Enhanced(ByVal Path As String)

        ' Three passes: 0, 255, then random bytes from RandomBuffer, which allocates its own
        ' buffer. The rest follows US_Air_Force_5020.
        Try

            'Array de Bytes
            ReDim ByteArray(fInfo.Length - 1)

            'Variable para Seguimiento del Proceso
            Dim Process As Byte = 1

            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            Application.DoEvents()

            For p As Long = 1 To 3

                Select Case p

                    Case 1 'Pasada 1.
                        '------------------------------

                        'Llenamos el Buffer con Ceros: 0
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 0

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 3 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 2 'Pasada 2.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 1
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 255

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 3 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 3 'Pasada 3.
                        '------------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(3, p, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                End Select

            Next

            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)

            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()
            Application.DoEvents()

        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal
            RaiseEvent ErrorProcess(Path)
            Exit Sub
        End Try

        'Cancelado por el Usuario
        If Abandon Then
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Estados Unidos (US)
    ''' US DOD 5220.22-M
    ''' </summary>
    Public Sub US_DOD_5220_22_M(ByVal Path As String)

        ' Three passes, 0, 255 and 151, then delete. Progress and cancel work as in
        ' US_Air_Force_5020.
        Try

            'Array de Bytes
            ReDim ByteArray(fInfo.Length - 1)
            Dim Process As Byte = 1

            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            Application.DoEvents()

            For p As Long = 1 To 3

                Select Case p

                    Case 1 'Pasada 1.
                        '------------------------------

                        'Llenamos el Buffer con Ceros: 0
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 0

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 3 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 2 'Pasada 2.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 1
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 255

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 3 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 3 'Pasada 3.
                        '------------------------------

                        'Llenamos el Buffer con: 10010111
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 151

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 3 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                End Select

            Next

            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)

            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()
            Application.DoEvents()

        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal
            RaiseEvent ErrorProcess(Path)
            Exit Sub
        End Try

        'Cancelado por el Usuario
        If Abandon Then
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Estados Unidos (US)
    ''' US Army AR380-19
    ''' </summary>
    Public Sub US_Army_AR380_19(ByVal Path As String)

        ' Three passes: random, 75, 180. No buffer is sized before the loop because pass 1's
        ' RandomBuffer allocates it. Pass 2 relies on the ReDim at the end of pass 1.
        Try

            'Variable para llevar seguimiento del proceso
            Dim Process As Byte = 1

            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            Application.DoEvents()

            For p As Long = 1 To 3

                Select Case p

                    Case 1 'Pasada 1.
                        '------------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(3, p, Process) Then Exit Try


                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 2 'Pasada 2.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 75
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 75

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 3 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 3 'Pasada 3.
                        '------------------------------

                        'Llenamos el Buffer con: 10110100
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 180

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 3 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                End Select

            Next

            'Liberamos memoria
            ByteArray = Nothing

            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)

            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()
            Application.DoEvents()

        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal
            RaiseEvent ErrorProcess(Path)
            Exit Sub
        End Try


        'Cancelado por el Usuario
        If Abandon Then
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Alemania (GE) 
    ''' German_VSITR 
    ''' </summary>
    Public Sub German_VSITR(ByVal Path As String)

        ' Seven passes: 0 and 255 alternating for six passes, then 170. Progress uses 100 / 7 * p,
        ' so the counter spreads across all seven passes.
        Try

            'Array de Bytes
            ReDim ByteArray(fInfo.Length - 1)

            'Variable para Seguimiento del Proceso
            Dim Process As Byte = 1


            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            Application.DoEvents()


            For p As Long = 1 To 7

                Select Case p

                    Case 1 'Pasada 1.
                        '------------------------------

                        'Llenamos el Buffer con Ceros: 0
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 0

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 2 'Pasada 2.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 1
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 255

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 3 'Pasada 3.
                        '------------------------------

                        'Llenamos el Buffer con Ceros: 0
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 0

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 4 'Pasada 4.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 1
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 255

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 5 'Pasada 5.
                        '------------------------------

                        'Llenamos el Buffer con Ceros: 0
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 0

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 6 'Pasada 6.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 1
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 255

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 7 'Pasada 7.
                        '------------------------------

                        'Llenamos el Buffer con: 10101010
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 170

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                End Select

            Next

            'Liberamos memoria
            ByteArray = Nothing

            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)

            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()
            Application.DoEvents()

        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal
            RaiseEvent ErrorProcess(Path)
            Exit Sub
        End Try

        'Cancelado por el Usuario
        If Abandon Then
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Canada (CA)
    ''' Canadian RCMP TSSIT OPS - II
    ''' </summary>
    Public Sub Canadian_RCMP_TSSIT_OPS_II(ByVal Path As String)

        ' Seven passes: 0 and 255 alternating for six passes, then random bytes.
        Try

            'Array de Bytes
            ReDim ByteArray(fInfo.Length - 1)

            'Variable para Seguimiento del Proceso
            Dim Process As Byte = 1


            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            Application.DoEvents()


            For p As Long = 1 To 7

                Select Case p

                    Case 1 'Pasada 1.
                        '------------------------------

                        'Llenamos el Buffer con Ceros: 0
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 0

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 2 'Pasada 2.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 1
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 255

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 3 'Pasada 3.
                        '------------------------------

                        'Llenamos el Buffer con Ceros: 0
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 0

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 4 'Pasada 4.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 1
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 255

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 5 'Pasada 5.
                        '------------------------------

                        'Llenamos el Buffer con Ceros: 0
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 0

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 6 'Pasada 6.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 1
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 255

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    ' The literal 7 passed as Current equals p here, so the progress divisor
                    ' matches the other passes.
                    Case 7 'Pasada 7.
                        '------------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(7, 7, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                End Select

            Next

            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)

            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()
            Application.DoEvents()

        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal
            RaiseEvent ErrorProcess(Path)
            Exit Sub
        End Try

        'Cancelado por el Usuario
        If Abandon Then
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Estados Unidos (US)
    ''' US DOD 5220.22-M (E)
    ''' </summary>
    Public Sub USDOD_5220_22_M_E_C_E(ByVal Path As String)

        ' Seven passes: 211, 44, random, random, 149, 106, random, then delete.
        Try

            'Array de Bytes
            ReDim ByteArray(fInfo.Length - 1)

            'Variable para llevar seguimiento del proceso
            Dim Process As Byte = 1


            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            Application.DoEvents()


            For p As Long = 1 To 7

                Select Case p

                    Case 1 'Pasada 1.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 11010011 = 211
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 211

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 2 'Pasada 2.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 00101100 = 44
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 44

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 3 'Pasada 3.
                        '------------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(7, p, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 4 'Pasada 4.
                        '------------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(7, p, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 5 'Pasada 5.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 10010101 = 149
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 149

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 6 'Pasada 6.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 01101010 = 106
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 106

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 7 'Pasada 7.
                        '------------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(7, p, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                End Select

            Next

            ' Resets only the local counter. No event carries this value.
            Process = 0

            'Liberamos memoria
            ByteArray = Nothing

            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)

            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()
            Application.DoEvents()

        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal
            RaiseEvent ErrorProcess(Path)
            Exit Sub
        End Try

        'Cancelado por el Usuario
        If Abandon Then
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Estados Unidos (US)
    ''' Bruce Schneier
    ''' </summary>
    Public Sub Bruce_Schneier(ByVal Path As String)

        ' Seven passes: 0, 255, then five random passes, each allocated anew by RandomBuffer.
        Try

            'Array de Bytes
            ReDim ByteArray(fInfo.Length - 1)

            'Variable para llevar seguimiento del proceso
            Dim Process As Byte = 1


            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            Application.DoEvents()

            For p As Long = 1 To 7

                Select Case p

                    Case 1 'Pasada 1.
                        '------------------------------

                        'Llenamos el Buffer con Ceros: 0
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 0

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 2 'Pasada 2.
                        '------------------------------

                        'Llenamos el Buffer con Numeros: 1
                        For index As Long = 0 To fInfo.Length - 1

                            ByteArray(index) = 255

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 7 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 3 'Pasada 3.
                        '------------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(7, p, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 4 'Pasada 4.
                        '------------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(7, p, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 5 'Pasada 5.
                        '------------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(7, p, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 6 'Pasada 6.
                        '------------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(7, p, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 7 'Pasada 7.
                        '------------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(7, p, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                End Select

            Next

            ' Resets only the local counter. No event carries this value.
            Process = 0

            'Liberamos memoria
            ByteArray = Nothing

            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)

            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()
            Application.DoEvents()

        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal
            RaiseEvent ErrorProcess(Path)
            Exit Sub
        End Try

        'Cancelado por el Usuario
        If Abandon Then
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Nueva Zelanda (NZ)
    ''' Peter Gutmann Lite
    ''' </summary>
    Public Sub Peter_Gutmann_Lite(ByVal Path As String)

        ' Ten passes in order: random, 85, 170, three rotations of 146/73/36, then 75, 180, 0 and
        ' 255. Pass 1's RandomBuffer allocates ByteArray, so no buffer is sized before the loop.
        Try

            'Variable para Seguimiento del Proceso
            Dim Process As Byte = 1
            ' Picks the next byte of the three-value cycles in passes 4 to 6. It must be 1 when
            ' each of those passes starts.
            Dim Step_ As Byte = 1
            Dim index As Long

            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            Application.DoEvents()

            ' p feeds the progress divisor 100 / 10 * p, so each pass must keep its own number.
            For p As Integer = 1 To 10

                Select Case p

                    Case 1
                        '-------------------------
                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(10, 1, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 2
                        '-------------------------
                        'Llenamos en el Buffer segun el Patron 01010101 (85)
                        For index = 0 To fInfo.Length - 1

                            ByteArray(index) = 85

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 10 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 3
                        '-------------------------

                        'Llenamos en el Buffer segun el Patron 10101010 (170)
                        For index = 0 To fInfo.Length - 1

                            ByteArray(index) = 170

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 10 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 4
                        '-------------------------

                        'Llenamos en el Buffer segun el Patron 10010010 (146) 
                        '01001001 (73) 00100100 (36)
                        For index = 0 To fInfo.Length - 1

                            ' The cycle starts at offset 0 on every pass because Step_ is reset
                            ' after each three-byte pass. A 7-byte file gets 146, 73, 36, 146, 73,
                            ' 36, 146.
                            Select Case Step_

                                Case 1 'Llenamos en el Buffer segun el Patron 10010010 (146)
                                    ByteArray(index) = 146
                                    Step_ = 2

                                Case 2 'Llenamos en el Buffer segun el Patron 01001001 (73)
                                    ByteArray(index) = 73
                                    Step_ = 3

                                Case 3 'Llenamos en el Buffer segun el Patron 00100100 (36)
                                    ByteArray(index) = 36
                                    Step_ = 1

                            End Select


                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 10 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0
                        ' Resetting here makes the next cycle pass start on its first value
                        ' instead of wherever this one stopped.
                        Step_ = 1

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 5
                        '-------------------------

                        'Llenamos en el Buffer segun el Patron 01001001 (73) 
                        '00100100 (36) 10010010 (146)
                        For index = 0 To fInfo.Length - 1

                            Select Case Step_

                                Case 1 'Llenamos en el Buffer segun el Patron 01001001 (73)
                                    ByteArray(index) = 73
                                    Step_ = 2

                                Case 2 'Llenamos en el Buffer segun el Patron 00100100 (36)
                                    ByteArray(index) = 36
                                    Step_ = 3

                                Case 3 'Llenamos en el Buffer segun el Patron 10010010 (146)
                                    ByteArray(index) = 146
                                    Step_ = 1

                            End Select

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 10 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0
                        Step_ = 1

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 6
                        '-------------------------

                        'Llenamos en el Buffer segun el Patron 00100100 (36) 
                        '10010010 (146) 01001001 (73)
                        For index = 0 To fInfo.Length - 1

                            Select Case Step_

                                Case 1 'Llenamos en el Buffer segun el Patron 00100100 (36)
                                    ByteArray(index) = 36
                                    Step_ = 2

                                Case 2 'Llenamos en el Buffer segun el Patron 10010010 (146)
                                    ByteArray(index) = 146
                                    Step_ = 3

                                Case 3 'Llenamos en el Buffer segun el Patron 01001001 (73)
                                    ByteArray(index) = 73
                                    Step_ = 1

                            End Select

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 10 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0
                        Step_ = 1

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 7
                        '-------------------------

                        'Llenamos en el Buffer segun el Patron 01001011 (75)
                        For index = 0 To fInfo.Length - 1

                            ByteArray(index) = 75

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 10 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 8
                        '-------------------------

                        'Llenamos en el Buffer segun el Patron 10110100 (180)
                        For index = 0 To fInfo.Length - 1

                            ByteArray(index) = 180

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 10 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 9
                        '-------------------------

                        'Llenamos en el Buffer segun el Patron 00000000 (0)
                        For index = 0 To fInfo.Length - 1

                            ByteArray(index) = 0

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 10 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 10
                        '-------------------------

                        'Llenamos en el Buffer segun el Patron 11111111 (255)
                        For index = 0 To fInfo.Length - 1

                            ByteArray(index) = 255

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 10 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                End Select
            Next

            'Liberamos memoria
            ByteArray = Nothing

            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)
            ' In this method the pump runs between the delete and Finish, so the form may repaint
            ' before Finish arrives.
            Application.DoEvents()

            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()

        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal, junto
            'con el error causante de la excepcion.
            RaiseEvent ErrorProcess(Path)
            Exit Sub
        End Try

        'Cancelado por el Usuario
        If Abandon Then
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Nueva Zelanda (NZ)
    ''' Peter Gutmann
    ''' </summary>
    Public Sub Gutmann(ByVal Path As String)

        ' Thirty-five passes in this order. Passes 1–4 are random; pass 5 is 85 and pass 6 is 170.
        ' Passes 7–9 are three rotations of 146/73/36. Passes 10–25 write 0 to 255 in steps of 17.
        ' Passes 26–28 repeat 7–9 from saved copies. Passes 29–31 are rotations of 109/182/219,
        ' and passes 32–35 are random. As in the other methods, any exception ends as
        ' ErrorProcess(Path), and a cancel leaves the file undeleted.
        Try

            ' Byte value written by passes 10 to 25. It starts at 0 and grows by 17 each pass.
            Dim PatronA As Byte
            ' Buffers of passes 7, 8 and 9, kept so passes 26 to 28 can write them again without
            ' refilling.
            Dim PatronA2 As Byte()
            Dim PatronA3 As Byte()
            Dim PatronA4 As Byte()

            Dim index As Long
            Dim Process As Byte = 1
            Dim Step_ As Byte = 1

            PatronA = 0

            'Se Reporta Inicio del Proceso
            RaiseEvent Process(0)
            Application.DoEvents()

            ' p is a Byte here. It widens to Integer for RandomBuffer and to Double in the
            ' progress divisor.
            For p As Byte = 1 To 35

                Select Case p

                    ' ByteArray is not allocated before this pass, because RandomBuffer allocates
                    ' it. A True result means Abandon was seen, and Exit Try skips writing the
                    ' partial buffer.
                    Case 1 To 4
                        '-------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(35, p, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 5
                        '-------------------------

                        'Llenamos el Buffer con el Patron 01010101 (85)
                        For index = 0 To fInfo.Length - 1

                            ByteArray(index) = 85

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 35 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If

                        Next
                        index = 0

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 6
                        '-------------------------

                        'Llenamos el Buffer con el Patron 10101010 (170)
                        For index = 0 To fInfo.Length - 1

                            ByteArray(index) = 170

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 35 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If

                        Next
                        index = 0

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 7
                        '-------------------------

                        'Llenamos en el Buffer segun el Patron 10010010 (146), 
                        ' 01001001 (73) y 00100100 (36)
                        For index = 0 To fInfo.Length - 1

                            Select Case Step_

                                Case 1 'Llenamos en el Buffer segun el Patron 10010010 (146)
                                    ByteArray(index) = 146
                                    Step_ = 2

                                Case 2 'Llenamos en el Buffer segun el Patron 01001001 (73)
                                    ByteArray(index) = 73
                                    Step_ = 3

                                Case 3 'Llenamos en el Buffer segun el Patron 00100100 (36)
                                    ByteArray(index) = 36
                                    Step_ = 1

                            End Select

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 35 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0
                        Step_ = 1

                        'Llenar Array
                        ReDim PatronA2(ByteArray.Length - 1)
                        ' A full copy of the pass-7 buffer is kept for pass 26. From pass 9 to the
                        ' end, three file-sized copies live beside ByteArray, so a 100 MB file
                        ' holds about 400 MB of arrays.
                        ByteArray.CopyTo(PatronA2, 0)

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 8
                        '-------------------------

                        'Llenamos el Buffer segun el Patron 01001001 (73), 
                        '00100100 (36) y 10010010 (146)
                        For index = 0 To fInfo.Length - 1

                            Select Case Step_

                                Case 1 'Llenamos en el Buffer segun el Patron 01001001 (73)
                                    ByteArray(index) = 73
                                    Step_ = 2

                                Case 2 'Llenamos en el Buffer segun el Patron 00100100 (36)
                                    ByteArray(index) = 36
                                    Step_ = 3

                                Case 3 'Llenamos en el Buffer segun el Patron 10010010 (146)
                                    ByteArray(index) = 146
                                    Step_ = 1

                            End Select

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 35 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0
                        Step_ = 1

                        'Llenar Array
                        ReDim PatronA3(ByteArray.Length - 1)
                        ' Copy of the pass-8 buffer, written again in pass 27.
                        ByteArray.CopyTo(PatronA3, 0)

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 9
                        '-------------------------

                        'Llenamos el Buffer segun el Patron 00100100 (36), 
                        '10010010 (146) y 01001001 (73)
                        For index = 0 To fInfo.Length - 1

                            Select Case Step_

                                Case 1 'Llenamos en el Buffer segun el Patron 00100100 (36)
                                    ByteArray(index) = 36
                                    Step_ = 2

                                Case 2 'Llenamos en el Buffer segun el Patron 10010010 (146)
                                    ByteArray(index) = 146
                                    Step_ = 3

                                Case 3 'Llenamos en el Buffer segun el Patron 01001001 (73)
                                    ByteArray(index) = 73
                                    Step_ = 1

                            End Select

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 35 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0
                        Step_ = 1

                        'Llenar Array
                        ReDim PatronA4(ByteArray.Length - 1)
                        ' Copy of the pass-9 buffer, written again in pass 28.
                        ByteArray.CopyTo(PatronA4, 0)

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    ' After its write, this pass raises 100 / 35 * 10 = 28.57, which becomes 29
                    ' when narrowed to the Byte parameter. The local Process counter is not
                    ' changed by that report.
                    Case 10
                        '-------------------------

                        'Llenamos el Buffer con el PatronA
                        For index = 0 To fInfo.Length - 1

                            ByteArray(index) = PatronA

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 35 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0
                        Application.DoEvents()

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                        'Reporte de Porcentaje
                        RaiseEvent Process(100 / 35 * p)

                    ' PatronA is incremented before filling, so pass 11 writes 17 and pass 24
                    ' writes 238. Together with pass 10 (0) and pass 25 (255), passes 10 to 25
                    ' cover every multiple of 17 from 0 to 255.
                    Case 11 To 24
                        '-------------------------

                        'Llenamos el Buffer con el el PatronA + 17
                        PatronA += 17

                        'Llenamos el Buffer con el PatronA
                        For index = 0 To fInfo.Length - 1

                            ByteArray(index) = PatronA

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 35 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    ' Pass 25 brings PatronA to 255 (15 × 17), the last step that fits in a Byte.
                    ' One more += 17 would overflow, so PatronA is reset to 0 after this pass.
                    Case 25
                        '-------------------------

                        'Llenamos el Buffer con el el PatronA + 17
                        PatronA += 17

                        'Llenamos el Buffer con el PatronA
                        For index = 0 To fInfo.Length - 1

                            ByteArray(index) = PatronA

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 35 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                        'Reiniciamos el PatronA
                        PatronA = 0

                    ' Writes the copy saved in pass 7 as it stands. There is no fill loop, so this
                    ' pass never checks Pause or Abandon and reports only the fixed 100 / 35 * 26,
                    ' which narrows to 74. The ReDim below keeps ByteArray allocated for pass 29,
                    ' which fills it by index.
                    Case 26
                        '-------------------------

                        'La pasada 26 es la misma que la 7, por lo tanto no la 
                        'vuelvo a llenar, simplemente escribo en el archivo los
                        'datos del Array ya llenado.

                        'Reporte de Porcentaje
                        RaiseEvent Process(100 / 35 * 26)

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, PatronA2)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    ' Writes the copy saved in pass 8, with the same rules as pass 26. It reports
                    ' 100 / 35 * 27, which narrows to 77.
                    Case 27
                        '-------------------------

                        'La pasada 27 es la misma que la 8, por lo tanto no la 
                        'vuelvo a llenar, simplemente escribo en el archivo los
                        'datos del Array ya llenado.

                        'Reporte de Porcentaje
                        RaiseEvent Process(100 / 35 * 27)

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, PatronA3)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    ' Writes the copy saved in pass 9, with the same rules as pass 26. It reports
                    ' exactly 80.
                    Case 28
                        '-------------------------

                        'La pasada 28 es la misma que la 9, por lo tanto no la 
                        'vuelvo a llenar, simplemente escribo en el archivo los
                        'datos del Array ya llenado.

                        'Reporte de Porcentaje
                        RaiseEvent Process(100 / 35 * 28)

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, PatronA4)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    ' Process is set to 80 to continue from the 80 reported for pass 28 (100 / 35
                    ' * 28 = 80). Passes 26 to 28 only raised fixed values and never moved the
                    ' local counter.
                    Case 29
                        '-------------------------

                        Process = 80

                        'Llenamos en el Buffer con la secuencia de bytes
                        '01101101 (109), 10110110 (182), 11011011 (219)
                        For index = 0 To fInfo.Length - 1

                            ' Step_ enters this pass at 1 because every earlier three-byte pass
                            ' resets it. For a 5-byte file this pass writes 109, 182, 219, 109,
                            ' 182.
                            Select Case Step_

                                Case 1 'Llenamos en el Buffer segun el Patron 6D
                                    ByteArray(index) = 109
                                    Step_ = 2

                                Case 2 'Llenamos en el Buffer segun el Patron B6
                                    ByteArray(index) = 182
                                    Step_ = 3

                                Case 3 'Llenamos en el Buffer segun el Patron DB
                                    ByteArray(index) = 219
                                    Step_ = 1

                            End Select

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 35 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0
                        Step_ = 1

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)


                    Case 30
                        '-------------------------

                        'Llenamos en el Buffer con la secuencia de bytes
                        '10110110 (182), 11011011 (219), 01101101 (109)
                        For index = 0 To fInfo.Length - 1

                            Select Case Step_

                                Case 1 'Llenamos en el Buffer segun el Patron B6
                                    ByteArray(index) = 182
                                    Step_ = 2

                                Case 2 'Llenamos en el Buffer segun el Patron DB
                                    ByteArray(index) = 219
                                    Step_ = 3

                                Case 3 'Llenamos en el Buffer segun el Patron 6D
                                    ByteArray(index) = 109
                                    Step_ = 1

                            End Select

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 35 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0
                        Step_ = 1

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    Case 31
                        '-------------------------

                        'Llenamos en el Buffer con la secuencia de bytes
                        '11011011 (219), 01101101 (109), 10110110 (182)
                        For index = 0 To fInfo.Length - 1

                            Select Case Step_

                                Case 1 'Llenamos en el Buffer segun el Patron DB
                                    ByteArray(index) = 219
                                    Step_ = 2

                                Case 2 'Llenamos en el Buffer segun el Patron 6D
                                    ByteArray(index) = 109
                                    Step_ = 3

                                Case 3 'Llenamos en el Buffer segun el Patron B6
                                    ByteArray(index) = 182
                                    Step_ = 1

                            End Select

                            While Pause
                                Application.DoEvents()
                            End While

                            If Abandon = True Then Exit Try

                            'Informamos al usuario del Estado del Proceso
                            If index = CInt(fInfo.Length / (100 / 35 * p) * Process) Then
                                Process += 1
                                RaiseEvent Process(Process)
                            End If
                        Next
                        index = 0
                        Step_ = 1

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)

                        'Nuevo Tamaño para el 
                        ReDim ByteArray(fInfo.Length - 1)

                    ' No ReDim follows these passes because each RandomBuffer call allocates its
                    ' own buffer. The last one is dropped after the loop.
                    Case 32 To 35
                        '-------------------------

                        'Llenamos el Buffer con BYTES Aleatorios
                        If RandomBuffer(35, p, Process) Then Exit Try

                        'Escribimos en el Archivo
                        EscribeBuffer(Path, ByteArray)
                End Select
            Next

            ' Resets only the local counter. No event carries this value.
            Process = 0

            'Liberamos memoria
            ByteArray = Nothing
            ' Dropping these references lets the three saved pass copies be collected before the
            ' delete and the Finish event.
            PatronA2 = Nothing
            PatronA3 = Nothing
            PatronA4 = Nothing

            'Borramos el Archivo
            My.Computer.FileSystem.DeleteFile(Path)
            ' Same order as in Peter_Gutmann_Lite: messages are pumped after the delete and before
            ' Finish.
            Application.DoEvents()

            'Se Genera Evento de Aviso de que el Proceso Finalizó
            RaiseEvent Finish()


        Catch ex As Exception
            'Si hay errores se generan y envian al formulario principal, junto
            'con el error causante de la excepcion.
            RaiseEvent ErrorProcess(Path)
            Exit Sub
        End Try

        'Cancelado por el Usuario
        If Abandon Then
            RaiseEvent Canceled()
            Application.DoEvents()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Dado un Path Escribe al Inicio del Archivo los valores del Buffer
    ''' </summary>
    ''' <remarks>Se uso solo para archivos bajo 1 GB. La lectura y escritura se hace completa
    ''' y está limitada por el SO maximo a Int32 o sea 2,147,483,647 Bytes (2 GB)
    ''' para arriba de este valor se debe usar la lectura y la escritura por Partes (Bloques).
    ''' </remarks>
    Private Sub EscribeBuffer(ByVal Path As String, ByVal Buffer() As Byte)
        'Escribe los datos del buffer desde el Inicio del Archivo

        ' Cleared before the file is opened: a read-only file can't be opened for writing.
        SetAttr(Path, FileAttribute.Normal)
        fStream = New FileStream(Path, FileMode.Open, FileAccess.Write, FileShare.None)
        ' FileMode.Open requires the file to exist and does not truncate it. Each buffer is
        ' exactly the file length, so every pass replaces every byte and keeps the size.
        ' FileShare.None blocks other handles only while this one pass is written, since the file
        ' is reopened for each pass.

        'Puntero del Archivo al Inicio del Mismo
        fStream.Seek(0, System.IO.SeekOrigin.Begin)

        'Escribimos el Buffer en el Flujo
        fStream.Write(Buffer, 0, Buffer.Length)

        'Borramos el Flujo de Posibles Buffers
        fStream.Flush()
        'Cerramos el Handler del Archivo 
        fStream.Close()

    End Sub

    ''' <summary>
    ''' Llena el Buffer con Bytes Aleatorios
    ''' El rango Minimo es 0 y el maximo 255
    ''' Los Bytes previamente deben ser vaciados 
    ''' del buffer
    ''' </summary>
    Private Function RandomBuffer(ByVal Total As Integer, ByVal Current As Integer, ByRef A As Byte) As Boolean

        'Array de Bytes
        ReDim ByteArray(fInfo.Length - 1)

        'Array de Bytes
        For index As Long = 0 To fInfo.Length - 1

            'Llenamos la posicion esima del Array con un valor randómico.
            ByteArray(index) = RandomByte(0, 255)

            ' Total and Current rebuild the same divisor the inline loops use (100 / Total *
            ' Current). A is ByRef so the caller's progress counter advances across this pass.
            ' Every call allocates a new ByteArray and discards the previous one, so callers need
            ' not size it first.
            While Pause
                Application.DoEvents()
            End While

            ' Leaves the rest of the buffer at zero. The True result below tells the caller to
            ' leave without writing this partial buffer.
            If Abandon = True Then Exit For

            'Informamos al usuario del Estado del Proceso
            If index = CInt(fInfo.Length / (100.0 / Total * Current) * A) Then
                A += 1
                RaiseEvent Process(A)
            End If

        Next

        If Abandon = True Then Return True

        ' False means the buffer holds a full file length of random bytes and is ready to write.
        Return False

    End Function

    ''' <summary>
    ''' Genera un nombre aleatorio de 10 caracteres desde A-Z
    ''' </summary>
    Private Function RandomName() As String

        Dim Nombre As New StringBuilder()

        For i As Integer = 1 To 10
            Nombre.Append(Chr(RandomByte(65, 90)))
        Next

        Return Nombre.ToString

    End Function

    ''' <summary>
    ''' Genera una extensión aleatoria de 3 caracteres desde 0-9
    ''' </summary>
    Private Function RandomExtension() As String

        Dim Extension As New StringBuilder()

        For i As Integer = 1 To 3
            Extension.Append(Chr(RandomByte(48, 57)))
        Next

        Return Extension.ToString

    End Function

    ''' <summary>
    ''' Genera un numero randómico entre Minimo (incluido)
    ''' y Maximo (incluido).
    ''' </summary>
    ''' <remarks>
    ''' Los números aleatorios se obtienen de un generador criptográfico.
    ''' </remarks>
    Private Function RandomByte(Optional ByVal Minimo As Byte = 0, Optional ByVal Maximo As Byte = 255) As Byte

        Dim Number As Byte
        Dim Rango As Integer = CInt(Maximo) - CInt(Minimo) + 1
        ' One-element array, because GetBytes fills a whole array and only one byte is needed per
        ' draw.
        Dim Valor(0) As Byte

        ' Maximo is inclusive, so results lie in Minimo to Maximo. When Maximo is below Minimo
        ' there is nothing to draw from, and this return also avoids a Mod by zero below.
        If Rango <= 0 Then Return Minimo

        'Se descartan los valores que sesgarian la distribucion
        Dim Limite As Integer = 256 - (256 Mod Rango)
        Do
            Generador.GetBytes(Valor)
        Loop While Valor(0) >= Limite

        ' Mod binds tighter than +, so this is Minimo + (Valor(0) Mod Rango). The sum is never
        ' above Maximo, so CByte cannot overflow.
        Number = CByte(Minimo + Valor(0) Mod Rango)

        Return Number

    End Function

#End Region


End Class
