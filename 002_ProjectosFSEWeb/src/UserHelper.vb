' Stores per-user web settings as shared properties over ASP.NET session state. These cover the
' school year and its three periods, school identity and contact data, user-type flags,
' configuration switches, mail settings and connection text. Every property except UserRoles reads
' and writes through the private SessionGet property, which passes a key of the form
' current_Session_ plus a name to HttpContext.Current.Session, so values persist across requests
' of one session and are gone when it ends. A value exists only after its setter has run in the
' current session; until then most getters check for Nothing and return a fixed default, while the
' date, HasValue and PkMEFFEscolhido getters convert the raw value directly. All access needs a
' current request that has session state enabled.
Imports System
Imports System.Web
Imports System.Data

''' <summary>
''' Has no fields of its own; all state lives in the session dictionary, so two requests from the
''' same session see the same values and different sessions keep separate values.
''' </summary>
Public Class UserHelper
    ''' <summary>
    ''' Boolean flag read back through an Integer conversion; the same get/set pattern is repeated
    ''' by most Boolean properties below, so a change to how flags are stored must be applied to
    ''' each of them.
    ''' </summary>
    Public Shared Property SenhasMarcadas() As Boolean
        Get
            ' An unset key means the flag was never assigned in this session, and the getter
            ' reports False.
            If (SessionGet("current_Session_SenhasMarcadas") Is Nothing) Then
                Return False
            Else
                ' CInt turns a stored True into -1 and a stored False into 0. The function then
                ' narrows that Integer to Boolean implicitly, which Option Strict Off permits, so
                ' -1 becomes True and 0 becomes False; any non-zero Integer stored under this key
                ' would also read as True.
                Return CInt(SessionGet("current_Session_SenhasMarcadas"))
            End If
        End Get
        Set(value As Boolean)
            ' The setter stores the Boolean itself, not an Integer, so code reading the raw
            ' session key sees a Boolean value.
            SessionGet("current_Session_SenhasMarcadas") = value

        End Set
    End Property
    ''' <summary>
    ''' Same pattern as SenhasMarcadas: False when unset, otherwise the stored value passed through
    ''' CInt and back to Boolean.
    ''' </summary>
    Public Shared Property TemProfissional() As Boolean
        Get
            If (SessionGet("current_Session_TemProfissional") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TemProfissional"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TemProfissional") = value
        End Set
    End Property
    ''' <summary>
    ''' TemSIGE and TemSIGE3 use separate keys, so setting one leaves the other unchanged.
    ''' </summary>
    Public Shared Property TemSIGE() As Boolean
        Get
            If (SessionGet("current_Session_TemSIGE") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TemSIGE"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TemSIGE") = value
        End Set
    End Property
    Public Shared Property TemSIGE3() As Boolean
        Get
            If (SessionGet("current_Session_TemSIGE3") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TemSIGE3"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TemSIGE3") = value
        End Set
    End Property
    ''' <summary>
    ''' The property is named TemCEF but its session key ends in TemCFE; any code that touches the
    ''' raw session entry must use the TemCFE spelling to share this value.
    ''' </summary>
    Public Shared Property TemCEF() As Boolean
        Get
            If (SessionGet("current_Session_TemCFE") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TemCFE"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TemCFE") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset; otherwise a stored True comes back as True via CInt's -1.
    ''' </summary>
    Public Shared Property TemEFA() As Boolean
        Get
            If (SessionGet("current_Session_TemEFA") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TemEFA"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TemEFA") = value
        End Set
    End Property
    ''' <summary>
    ''' Integer setting that reads 0 when unset, so a stored 0 and a never-assigned value look the
    ''' same to callers.
    ''' </summary>
    Public Shared Property AnoLectivoInteiro() As Integer
        Get
            If (SessionGet("current_Session_AnoLectivoInteiro") Is Nothing) Then
                Return 0
            Else
                ' CInt returns a stored Integer unchanged; a numeric string stored under this key
                ' would be parsed, for example "2015" gives 2015.
                Return CInt(SessionGet("current_Session_AnoLectivoInteiro"))
            End If
        End Get
        Set(value As Integer)
            SessionGet("current_Session_AnoLectivoInteiro") = value
        End Set
    End Property
    ''' <summary>
    ''' Returns an empty string rather than Nothing when unset, so callers can concatenate or
    ''' compare it without a null check.
    ''' </summary>
    Public Shared Property AnoLectivoTexto() As String
        Get
            If (SessionGet("current_Session_AnoLectivoTexto") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_AnoLectivoTexto"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_AnoLectivoTexto") = value
        End Set
    End Property
    ''' <summary>
    ''' Integer that reads 0 until a setter runs; nothing here ties it to the period dates or to
    ''' AnoLectivoPeriodoActivoTexto, so callers must set these together to keep them consistent.
    ''' </summary>
    Public Shared Property AnoLectivoPeriodoActivo() As Integer
        Get
            If (SessionGet("current_Session_AnoLectivoPeriodoActivo") Is Nothing) Then
                Return 0
            Else
                Return CInt(SessionGet("current_Session_AnoLectivoPeriodoActivo"))
            End If
        End Get
        Set(value As Integer)
            SessionGet("current_Session_AnoLectivoPeriodoActivo") = value
        End Set
    End Property
    ''' <summary>
    ''' Reads 0 when unset, the same as a stored 0.
    ''' </summary>
    Public Shared Property IDAnoLectivo() As Integer
        Get
            If (SessionGet("current_Session_IDAnoLectivo") Is Nothing) Then
                Return 0
            Else
                Return CInt(SessionGet("current_Session_IDAnoLectivo"))
            End If
        End Get
        Set(value As Integer)
            SessionGet("current_Session_IDAnoLectivo") = value
        End Set
    End Property
    ''' <summary>
    ''' Date properties have no Nothing check. CDate of an unset key yields Date's default value,
    ''' midnight on 1/1/0001, instead of raising an error.
    ''' </summary>
    Public Shared Property AnoLectivoInicio1Periodo() As Date
        Get
            ' Because an unset date still converts, callers cannot tell an unassigned date from
            ' that default by the value alone; the HasValue properties further down use their own
            ' keys and are not changed by these setters.
            Return CDate(SessionGet("current_Session_AnoLectivoInicio1Periodo"))
        End Get
        Set(value As Date)
            SessionGet("current_Session_AnoLectivoInicio1Periodo") = value
        End Set
    End Property
    ''' <summary>
    ''' End of the first period; like the other period dates, it reads the default Date when unset,
    ''' and nothing here checks that it falls after AnoLectivoInicio1Periodo.
    ''' </summary>
    Public Shared Property AnoLectivoFim1Periodo() As Date
        Get
            Return CDate(SessionGet("current_Session_AnoLectivoFim1Periodo"))
        End Get
        Set(value As Date)
            SessionGet("current_Session_AnoLectivoFim1Periodo") = value
        End Set
    End Property
    ''' <summary>
    ''' Start of the second period; no ordering against the first period's dates is enforced.
    ''' </summary>
    Public Shared Property AnoLectivoInicio2Periodo() As Date
        Get
            Return CDate(SessionGet("current_Session_AnoLectivoInicio2Periodo"))
        End Get
        Set(value As Date)
            SessionGet("current_Session_AnoLectivoInicio2Periodo") = value
        End Set
    End Property
    ''' <summary>
    ''' End of the second period, stored and read exactly like the other period dates.
    ''' </summary>
    Public Shared Property AnoLectivoFim2Periodo() As Date
        Get
            Return CDate(SessionGet("current_Session_AnoLectivoFim2Periodo"))
        End Get
        Set(value As Date)
            SessionGet("current_Session_AnoLectivoFim2Periodo") = value
        End Set
    End Property
    ''' <summary>
    ''' Start of the third period; reads the default Date until assigned.
    ''' </summary>
    Public Shared Property AnoLectivoInicio3Periodo() As Date
        Get
            Return CDate(SessionGet("current_Session_AnoLectivoInicio3Periodo"))
        End Get
        Set(value As Date)
            SessionGet("current_Session_AnoLectivoInicio3Periodo") = value
        End Set
    End Property
    ''' <summary>
    ''' End of the third period, the last of the six independent date keys.
    ''' </summary>
    Public Shared Property AnoLectivoFim3Periodo() As Date
        Get
            Return CDate(SessionGet("current_Session_AnoLectivoFim3Periodo"))
        End Get
        Set(value As Date)
            SessionGet("current_Session_AnoLectivoFim3Periodo") = value
        End Set
    End Property
    ''' <summary>
    ''' Empty string when unset, matching AnoLectivoTexto's default.
    ''' </summary>
    Public Shared Property AnoLectivoPeriodoActivoTexto() As String
        Get
            If (SessionGet("current_Session_AnoLectivoPeriodoActivoTexto") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_AnoLectivoPeriodoActivoTexto"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_AnoLectivoPeriodoActivoTexto") = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike the other Integer properties, this one defaults to 1 rather than 0, so a session
    ''' where it was never set behaves as if school 1 were selected.
    ''' </summary>
    Public Shared Property IDDaEscola() As Integer
        Get
            If (SessionGet("current_Session_IDDaEscola") Is Nothing) Then
                Return 1
            Else
                Return CInt(SessionGet("current_Session_IDDaEscola"))
            End If
        End Get
        Set(value As Integer)
            SessionGet("current_Session_IDDaEscola") = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to True when unset, one of four flags here whose default is on rather than off; a
    ''' stored False is kept and reads back as False through CInt's 0.
    ''' </summary>
    Public Shared Property NumPautaTurmaProcesso() As Boolean
        Get
            If (SessionGet("current_Session_NumPautaTurmaProcesso") Is Nothing) Then
                Return True
            Else
                Return CInt(SessionGet("current_Session_NumPautaTurmaProcesso"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_NumPautaTurmaProcesso") = value
        End Set
    End Property
    ''' <summary>
    ''' Also defaults to True when unset; assign False explicitly to turn it off for the session.
    ''' </summary>
    Public Shared Property ConfigTotalFaltasPorAnoLectivo() As Boolean
        Get
            If (SessionGet("current_Session_ConfigTotalFaltasPorAnoLectivo") Is Nothing) Then
                Return True
            Else
                Return CInt(SessionGet("current_Session_ConfigTotalFaltasPorAnoLectivo"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_ConfigTotalFaltasPorAnoLectivo") = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to True when unset, like the two configuration flags above.
    ''' </summary>
    Public Shared Property ConfigMarcacaoSumariosDiario() As Boolean
        Get
            If (SessionGet("current_Session_ConfigMarcacaoSumariosDiario") Is Nothing) Then
                Return True
            Else
                Return CInt(SessionGet("current_Session_ConfigMarcacaoSumariosDiario"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_ConfigMarcacaoSumariosDiario") = value
        End Set
    End Property
    ''' <summary>
    ''' Last of the four flags that default to True; a stored True becomes -1 through CInt and then
    ''' True again.
    ''' </summary>
    Public Shared Property ConfigMarcacaoFaltasSumarioObrigatorio() As Boolean
        Get
            If (SessionGet("current_Session_ConfigMarcacaoFaltasSumarioObrigatorio") Is Nothing) Then
                Return True
            Else
                Return CInt(SessionGet("current_Session_ConfigMarcacaoFaltasSumarioObrigatorio"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_ConfigMarcacaoFaltasSumarioObrigatorio") = value
        End Set
    End Property
    ''' <summary>
    ''' Kept in this user's session only, so setting it affects requests of the current session and
    ''' no other user.
    ''' </summary>
    Public Shared Property ActualizacaoBaseDadosEmCurso() As Boolean
        Get
            If (SessionGet("current_Session_ActualizacaoBaseDadosEmCurso") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_ActualizacaoBaseDadosEmCurso"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_ActualizacaoBaseDadosEmCurso") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset; the same CInt-to-Boolean round trip as the other flags.
    ''' </summary>
    Public Shared Property EscolaUsaProgramaWinGA() As Boolean
        Get
            If (SessionGet("current_Session_EscolaUsaProgramaWinGA") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_EscolaUsaProgramaWinGA"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_EscolaUsaProgramaWinGA") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset; it has no link to EscolaNomeBDGestRec, which has its own key and default.
    ''' </summary>
    Public Shared Property EscolaTemProgramaGestRec() As Boolean
        Get
            If (SessionGet("current_Session_EscolaTemProgramaGestRec") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_EscolaTemProgramaGestRec"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_EscolaTemProgramaGestRec") = value
        End Set
    End Property
    ''' <summary>
    ''' String properties for the school's name, tax number, codes and contact data all return an
    ''' empty string when unset and store exactly what the setter receives.
    ''' </summary>
    Public Shared Property EscolaNomeEscolaImpressao() As String
        Get
            If (SessionGet("current_Session_EscolaNomeEscolaImpressao") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaNomeEscolaImpressao"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaNomeEscolaImpressao") = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as a string, so no format or length is checked here.
    ''' </summary>
    Public Shared Property EscolaNIF() As String
        Get
            If (SessionGet("current_Session_EscolaNIF") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaNIF"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaNIF") = value
        End Set
    End Property
    Public Shared Property EscolaNomeEscola() As String
        Get
            If (SessionGet("current_Session_EscolaNomeEscola") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaNomeEscola"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaNomeEscola") = value
        End Set
    End Property
    ''' <summary>
    ''' Empty string when unset, like the other school data strings.
    ''' </summary>
    Public Shared Property EscolaCodigoEscolaMISI() As String
        Get
            If (SessionGet("current_Session_EscolaCodigoEscolaMISI") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaCodigoEscolaMISI"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaCodigoEscolaMISI") = value
        End Set
    End Property
    ''' <summary>
    ''' Empty string until assigned.
    ''' </summary>
    Public Shared Property EscolaNomePresidente() As String
        Get
            If (SessionGet("current_Session_EscolaNomePresidente") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaNomePresidente"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaNomePresidente") = value
        End Set
    End Property
    Public Shared Property EscolaNomeChefeServicos() As String
        Get
            If (SessionGet("current_Session_EscolaNomeChefeServicos") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaNomeChefeServicos"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaNomeChefeServicos") = value
        End Set
    End Property
    ''' <summary>
    ''' The only string property with a non-empty default: when unset it returns the literal
    ''' "VencimentosAcores" instead of an empty string.
    ''' </summary>
    Public Shared Property EscolaNomeBDGestRec() As String
        Get
            If (SessionGet("current_Session_EscolaNomeBDGestRec") Is Nothing) Then
                Return "VencimentosAcores"
            Else
                Return CStr(SessionGet("current_Session_EscolaNomeBDGestRec"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaNomeBDGestRec") = value
        End Set
    End Property
    ''' <summary>
    ''' The address, postal code, phone, mobile, fax, email, parish, municipality and district
    ''' properties that follow share the same empty-string default and setter.
    ''' </summary>
    Public Shared Property EscolaMoradaEscola() As String
        Get
            If (SessionGet("current_Session_EscolaMoradaEscola") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaMoradaEscola"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaMoradaEscola") = value
        End Set
    End Property
    Public Shared Property EscolaCodigoPostalEscola() As String
        Get
            If (SessionGet("current_Session_EscolaCodigoPostalEscola") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaCodigoPostalEscola"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaCodigoPostalEscola") = value
        End Set
    End Property
    Public Shared Property EscolaTelefoneEscola() As String
        Get
            If (SessionGet("current_Session_EscolaTelefoneEscola") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaTelefoneEscola"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaTelefoneEscola") = value
        End Set
    End Property
    Public Shared Property EscolaTelemovelEscola() As String
        Get
            If (SessionGet("current_Session_EscolaTelemovelEscola") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaTelemovelEscola"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaTelemovelEscola") = value
        End Set
    End Property
    Public Shared Property EscolaFaxEscola() As String
        Get
            If (SessionGet("current_Session_EscolaFaxEscola") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaFaxEscola"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaFaxEscola") = value
        End Set
    End Property
    ''' <summary>
    ''' Held as plain text; nothing here checks that it is a valid address.
    ''' </summary>
    Public Shared Property EscolaEmailEscola() As String
        Get
            If (SessionGet("current_Session_EscolaEmailEscola") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaEmailEscola"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaEmailEscola") = value
        End Set
    End Property
    Public Shared Property EscolaFreguesiaEscola() As String
        Get
            If (SessionGet("current_Session_EscolaFreguesiaEscola") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaFreguesiaEscola"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaFreguesiaEscola") = value
        End Set
    End Property
    Public Shared Property EscolaConcelhoEscola() As String
        Get
            If (SessionGet("current_Session_EscolaConcelhoEscola") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaConcelhoEscola"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaConcelhoEscola") = value
        End Set
    End Property
    Public Shared Property EscolaDistritoEscola() As String
        Get
            If (SessionGet("current_Session_EscolaDistritoEscola") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EscolaDistritoEscola"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EscolaDistritoEscola") = value
        End Set
    End Property
    ''' <summary>
    ''' The three region flags use separate keys and each defaults to False; nothing here stops more
    ''' than one from being True or all three from being False.
    ''' </summary>
    Public Shared Property EscolaEscolaContinente() As Boolean
        Get
            If (SessionGet("current_Session_EscolaEscolaContinente") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_EscolaEscolaContinente"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_EscolaEscolaContinente") = value
        End Set
    End Property
    ''' <summary>
    ''' Independent of EscolaEscolaContinente and EscolaEscolaMadeira.
    ''' </summary>
    Public Shared Property EscolaEscolaAcores() As Boolean
        Get
            If (SessionGet("current_Session_EscolaEscolaAcores") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_EscolaEscolaAcores"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_EscolaEscolaAcores") = value
        End Set
    End Property
    ''' <summary>
    ''' Last of the three region flags; False when unset.
    ''' </summary>
    Public Shared Property EscolaEscolaMadeira() As Boolean
        Get
            If (SessionGet("current_Session_EscolaEscolaMadeira") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_EscolaEscolaMadeira"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_EscolaEscolaMadeira") = value
        End Set
    End Property
    ''' <summary>
    ''' Reads 0 when unset.
    ''' </summary>
    Public Shared Property IDUtilizadorPrograma() As Integer
        Get
            If (SessionGet("current_Session_IDUtilizadorPrograma") Is Nothing) Then
                Return 0
            Else
                Return CInt(SessionGet("current_Session_IDUtilizadorPrograma"))
            End If
        End Get
        Set(value As Integer)
            SessionGet("current_Session_IDUtilizadorPrograma") = value
        End Set
    End Property
    ''' <summary>
    ''' Sets the user name for the session.
    ''' </summary>
    Public Shared Property NomeUtilizador() As String
        Get
            If (SessionGet("current_Session_NomeUtilizador") Is Nothing) Then
                ' CStr(0) produces the string "0", not an empty string, so a caller that tests for
                ' "" will not detect an unset user name.
                Return CStr(0)
            Else
                Return CStr(SessionGet("current_Session_NomeUtilizador"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_NomeUtilizador") = value
        End Set
    End Property
    ''' <summary>
    ''' The user-type flags use separate keys and each defaults to False; nothing here keeps them
    ''' mutually exclusive, so a session can have several or none set.
    ''' </summary>
    Public Shared Property TipoUtilizadorProgramaAdministrador() As Boolean
        Get
            If (SessionGet("current_Session_TipoUtilizadorProgramaAdministrador") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TipoUtilizadorProgramaAdministrador"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaAdministrador") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset, independent of the other user-type flags.
    ''' </summary>
    Public Shared Property TipoUtilizadorProgramaInovar() As Boolean
        Get
            If (SessionGet("current_Session_TipoUtilizadorProgramaInovar") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TipoUtilizadorProgramaInovar"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaInovar") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset; a stored True reads back as True.
    ''' </summary>
    Public Shared Property TipoUtilizadorProgramaPessoalAdministrativo() As Boolean
        Get
            If (SessionGet("current_Session_TipoUtilizadorProgramaPessoalAdministrativo") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TipoUtilizadorProgramaPessoalAdministrativo"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaPessoalAdministrativo") = value
        End Set
    End Property
    ''' <summary>
    ''' Empty string when unset; nothing here derives it from the Boolean type flags, so it stays
    ''' whatever the setter last assigned.
    ''' </summary>
    Public Shared Property NomeTipoUtilizadorPrograma() As String
        Get
            If (SessionGet("current_Session_NomeTipoUtilizadorPrograma") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_NomeTipoUtilizadorPrograma"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_NomeTipoUtilizadorPrograma") = value
        End Set
    End Property
    ''' <summary>
    ''' Empty string when unset, set independently of NomeTipoUtilizadorPrograma.
    ''' </summary>
    Public Shared Property TipoTipoUtilizadorPrograma() As String
        Get
            If (SessionGet("current_Session_TipoTipoUtilizadorPrograma") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_TipoTipoUtilizadorPrograma"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_TipoTipoUtilizadorPrograma") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset, like the other user-type flags.
    ''' </summary>
    Public Shared Property TipoUtilizadorProgramaConsulta() As Boolean
        Get
            If (SessionGet("current_Session_TipoUtilizadorProgramaConsulta") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TipoUtilizadorProgramaConsulta"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaConsulta") = value
        End Set
    End Property
    ''' <summary>
    ''' Last of the user-type flags; False when unset.
    ''' </summary>
    Public Shared Property TipoUtilizadorProgramaOTL() As Boolean
        Get
            If (SessionGet("current_Session_TipoUtilizadorProgramaOTL") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TipoUtilizadorProgramaOTL"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TipoUtilizadorProgramaOTL") = value
        End Set
    End Property
    ''' <summary>
    ''' The three mail settings are plain strings in the session and each reads as an empty string
    ''' until assigned.
    ''' </summary>
    Public Shared Property EmailSMTP() As String
        Get
            If (SessionGet("current_Session_EmailSMTP") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EmailSMTP"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EmailSMTP") = value
        End Set
    End Property
    ''' <summary>
    ''' Empty string when unset, independent of EmailSMTP.
    ''' </summary>
    Public Shared Property EmailLoginSMTP() As String
        Get
            If (SessionGet("current_Session_EmailLoginSMTP") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EmailLoginSMTP"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EmailLoginSMTP") = value
        End Set
    End Property
    ''' <summary>
    ''' Kept in session state as the same string the setter receives.
    ''' </summary>
    Public Shared Property EmailPasswSMTP() As String
        Get
            If (SessionGet("current_Session_EmailPasswSMTP") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_EmailPasswSMTP"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_EmailPasswSMTP") = value
        End Set
    End Property
    ''' <summary>
    ''' This getter converts through CStr instead of CInt. A stored True becomes "True" and a stored
    ''' False becomes "False", and the implicit conversion back to Boolean restores the original
    ''' value.
    ''' </summary>
    Public Shared Property ConfigDTPodeApagarFaltasDiscMate() As Boolean
        Get
            If (SessionGet("current_Session_ConfigDTPodeApagarFaltasDiscMate") Is Nothing) Then
                Return False
            Else
                ' The result goes String to Boolean, so the stored value must convert to a string
                ' that Boolean conversion accepts; a Boolean written by the setter always does.
                Return CStr(SessionGet("current_Session_ConfigDTPodeApagarFaltasDiscMate"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_ConfigDTPodeApagarFaltasDiscMate") = value
        End Set
    End Property
    ''' <summary>
    ''' Uses the same CStr round trip as ConfigDTPodeApagarFaltasDiscMate; False when unset.
    ''' </summary>
    Public Shared Property TotalAulasFaltasPorPeriodo() As Boolean
        Get
            If (SessionGet("current_Session_TotalAulasFaltasPorPeriodo") Is Nothing) Then
                Return False
            Else
                Return CStr(SessionGet("current_Session_TotalAulasFaltasPorPeriodo"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TotalAulasFaltasPorPeriodo") = value
        End Set
    End Property
    ''' <summary>
    ''' Converts with CBool directly, so a stored Boolean is returned without the Integer or String
    ''' step used by the older flags.
    ''' </summary>
    Public Shared Property EscolaUsaProgramaSige2() As Boolean
        Get
            If (SessionGet("current_Session_EscolaUsaProgramaSige2") Is Nothing) Then
                Return False
            Else
                Return CBool(SessionGet("current_Session_EscolaUsaProgramaSige2"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_EscolaUsaProgramaSige2") = value
        End Set
    End Property
    ''' <summary>
    ''' Same direct CBool read as EscolaUsaProgramaSige2, under its own key.
    ''' </summary>
    Public Shared Property EscolaUsaProgramaSige3() As Boolean
        Get
            If (SessionGet("current_Session_EscolaUsaProgramaSige3") Is Nothing) Then
                Return False
            Else
                Return CBool(SessionGet("current_Session_EscolaUsaProgramaSige3"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_EscolaUsaProgramaSige3") = value
        End Set
    End Property
    ''' <summary>
    ''' Holds a whole DataTable in session state; reads Nothing when unset, so callers must check
    ''' for Nothing before using rows.
    ''' </summary>
    Public Shared Property LogotiposRelatoriosDataTable() As DataTable
        Get
            If (SessionGet("current_Session_LogotiposRelatoriosDataTable") Is Nothing) Then
                Return Nothing
            Else
                ' CType requires the stored object to be a DataTable and raises
                ' InvalidCastException if another type was put under this key.
                Return CType(SessionGet("current_Session_LogotiposRelatoriosDataTable"), DataTable)
            End If
        End Get
        Set(value As DataTable)
            SessionGet("current_Session_LogotiposRelatoriosDataTable") = value
        End Set
    End Property
    ''' <summary>
    ''' No Nothing check is needed because CBool of an unset key yields False; each HasValue flag
    ''' must be set explicitly and is not updated when the matching date is assigned.
    ''' </summary>
    Public Shared Property AnoLectivoInicio1PeriodoHasValue() As Boolean
        Get
            Return CBool(SessionGet("current_Session_AnoLectivoInicio1PeriodoHasValue"))
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_AnoLectivoInicio1PeriodoHasValue") = value
        End Set
    End Property
    ''' <summary>
    ''' Reads False until a setter runs, like the other HasValue flags.
    ''' </summary>
    Public Shared Property AnoLectivoFim1PeriodoHasValue() As Boolean
        Get
            Return CBool(SessionGet("current_Session_AnoLectivoFim1PeriodoHasValue"))
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_AnoLectivoFim1PeriodoHasValue") = value
        End Set
    End Property
    ''' <summary>
    ''' Same unset-means-False rule, under its own key.
    ''' </summary>
    Public Shared Property AnoLectivoInicio2PeriodoHasValue() As Boolean
        Get
            Return CBool(SessionGet("current_Session_AnoLectivoInicio2PeriodoHasValue"))
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_AnoLectivoInicio2PeriodoHasValue") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset.
    ''' </summary>
    Public Shared Property AnoLectivoFim2PeriodoHasValue() As Boolean
        Get
            Return CBool(SessionGet("current_Session_AnoLectivoFim2PeriodoHasValue"))
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_AnoLectivoFim2PeriodoHasValue") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset.
    ''' </summary>
    Public Shared Property AnoLectivoInicio3PeriodoHasValue() As Boolean
        Get
            Return CBool(SessionGet("current_Session_AnoLectivoInicio3PeriodoHasValue"))
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_AnoLectivoInicio3PeriodoHasValue") = value
        End Set
    End Property
    ''' <summary>
    ''' Last of the six HasValue flags; False when unset.
    ''' </summary>
    Public Shared Property AnoLectivoFim3PeriodoHasValue() As Boolean
        Get
            Return CBool(SessionGet("current_Session_AnoLectivoFim3PeriodoHasValue"))
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_AnoLectivoFim3PeriodoHasValue") = value
        End Set
    End Property
    ''' <summary>
    ''' Reads 0 when unset because CInt of Nothing is 0, even though there is no explicit Nothing
    ''' check.
    ''' </summary>
    Public Shared Property PkMEFFEscolhido() As Integer
        Get
            Return CInt(SessionGet("current_Session_PkMEFFEscolhido"))
        End Get
        Set(value As Integer)
            SessionGet("current_Session_PkMEFFEscolhido") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset; stored True comes back through CInt as -1 and then True.
    ''' </summary>
    Public Shared Property TemInovarPessoal() As Boolean
        Get
            If (SessionGet("current_Session_TemInovarPessoal") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TemInovarPessoal"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TemInovarPessoal") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset, using the same CInt-to-Boolean conversion.
    ''' </summary>
    Public Shared Property ConsiderarFaltasRecuperadas() As Boolean
        Get
            If (SessionGet("current_Session_ConsiderarFaltasRecuperadas") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_ConsiderarFaltasRecuperadas"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_ConsiderarFaltasRecuperadas") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset.
    ''' </summary>
    Public Shared Property IncluirSumariosNormaisFCT() As Boolean
        Get
            If (SessionGet("current_Session_IncluirSumariosNormaisFCT") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_IncluirSumariosNormaisFCT"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_IncluirSumariosNormaisFCT") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset.
    ''' </summary>
    Public Shared Property RecuperarPelaDataDaFalta() As Boolean
        Get
            If (SessionGet("current_Session_RecuperarPelaDataDaFalta") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_RecuperarPelaDataDaFalta"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_RecuperarPelaDataDaFalta") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset.
    ''' </summary>
    Public Shared Property TemInovarContabilidade() As Boolean
        Get
            If (SessionGet("current_Session_TemInovarContabilidade") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_TemInovarContabilidade"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_TemInovarContabilidade") = value
        End Set
    End Property
    ''' <summary>
    ''' False when unset.
    ''' </summary>
    Public Shared Property SincronizaHorasNaoLectivas() As Boolean
        Get
            If (SessionGet("current_Session_SincronizaHorasNaoLectivas") Is Nothing) Then
                Return False
            Else
                Return CInt(SessionGet("current_Session_SincronizaHorasNaoLectivas"))
            End If
        End Get
        Set(value As Boolean)
            SessionGet("current_Session_SincronizaHorasNaoLectivas") = value
        End Set
    End Property
    ''' <summary>
    ''' Reads 0 when unset, like the other Integer identifiers.
    ''' </summary>
    Public Shared Property IDControloDeAcesso() As Integer
        Get
            If (SessionGet("current_Session_IDControloDeAcesso") Is Nothing) Then
                Return 0
            Else
                Return CInt(SessionGet("current_Session_IDControloDeAcesso"))
            End If
        End Get
        Set(value As Integer)
            SessionGet("current_Session_IDControloDeAcesso") = value
        End Set
    End Property
    ''' <summary>
    ''' Connection text for the session, read as an empty string until assigned, so a caller gets no
    ''' usable connection text before the setter runs.
    ''' </summary>
    Public Shared Property CnnUtilizadores() As String
        Get
            If (SessionGet("current_Session_CnnUtilizadores") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_CnnUtilizadores"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_CnnUtilizadores") = value
        End Set
    End Property
    ''' <summary>
    ''' Same empty default as CnnUtilizadores, under a separate key.
    ''' </summary>
    Public Shared Property CnnSIGE() As String
        Get
            If (SessionGet("current_Session_CnnSIGE") Is Nothing) Then
                Return ""
            Else
                Return CStr(SessionGet("current_Session_CnnSIGE"))
            End If
        End Get
        Set(value As String)
            SessionGet("current_Session_CnnSIGE") = value
        End Set
    End Property
    ''' <summary>
    ''' Goes straight to HttpContext.Current.Session instead of SessionGet, using the key
    ''' "userroles" without the current_Session_ prefix, so code that uses SessionGet keys must use
    ''' this exact key to share the value.
    ''' </summary>
    Public Shared Property UserRoles As String()
        Get
            ' Has no default: when the key is unset, CType of Nothing returns Nothing, so callers
            ' must check before iterating the roles; a stored object that is not a String array
            ' raises InvalidCastException.
            Return CType(HttpContext.Current.Session("userroles"), String())
        End Get
        Set(value As String())
            HttpContext.Current.Session("userroles") = value
        End Set
    End Property


    ''' <summary>
    ''' Gets or sets a value of the current session by its key
    ''' </summary>
    Private Shared Property SessionGet(ByVal key As String) As Object
        Get
            ' Every property except UserRoles comes here. HttpContext.Current.Session exists only
            ' while a request with session state is running, so calls made outside such a request
            ' fail instead of returning a default.
            Return HttpContext.Current.Session(key)
        End Get

        Set(ByVal value As Object)
            ' Assigning Nothing makes later reads of the key return Nothing, so getters that check
            ' for Nothing then fall back to their defaults.
            HttpContext.Current.Session(key) = value
        End Set
    End Property


End Class
