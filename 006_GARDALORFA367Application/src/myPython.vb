' Hosts one shared IronPython engine and scope, generates Python source templates for event
' handler functions, runs script code in that scope and calls script functions by name. _Engine,
' _Scope and _ExecuteDone are shared by all callers: InitEngineScopeCode or prepare must run
' before CallMethod, otherwise the scope lookup fails and CallMethod returns an error text.
' baseCode assembles a template from baseInitialize, show_message and one baseDef per entry in
' event_handlers. CheckIfMethodExists may rebuild the engine with new code, which then also serves
' later CallMethod calls.
Imports IronPython.Hosting
Imports Microsoft.Scripting
Imports Microsoft.Scripting.Hosting
Imports DevExpress.XtraBars.Navigation

Public Class myPython
#Region "Basis mit vorbereiteten Fkt, Variablen, Events etc"

    ''' <summary>
    ''' Names declared as module-level Python variables by baseInitialize; filled lazily by
    ''' global_variables.
    ''' </summary>
    Private Shared _global_variables As List(Of String)
    Private Shared _Instance As myPython
    ''' <summary>
    ''' Maps each handler function name to the parameter shape baseDef gives it; read by baseCode
    ''' and GetHandlers.
    ''' </summary>
    Private Shared _event_handlers As Dictionary(Of String, pythonFunctionArguments)

    Private Shared _Engine As ScriptEngine = Nothing
    Private Shared _Scope As ScriptScope = Nothing
    ''' <summary>
    ''' True once code has been executed into the current scope; reset whenever the engine or scope
    ''' is recreated, so the next InitEngineScopeCode runs the code again.
    ''' </summary>
    Private Shared _ExecuteDone As Boolean = False


    ''' <summary>
    ''' Unknown names fall back to Empty, e.g. "event_parse" gives Vertrag_Variable while "foo"
    ''' gives Empty.
    ''' </summary>
    Public Shared Function GetHandlers(MethodName As String) As pythonFunctionArguments
        If event_handlers.ContainsKey(MethodName) Then
            Return event_handlers(MethodName)
        Else
            Return pythonFunctionArguments.Empty
        End If
    End Function

    Public Shared ReadOnly Property Instance As myPython
        Get
            If (_Instance Is Nothing) Then
                _Instance = New myPython
            End If
            Return _Instance
        End Get
    End Property
    ''' <summary>
    ''' Selects the parameter list and sample body that baseDef writes for a handler.
    ''' </summary>
    Public Enum pythonFunctionArguments
        Empty
        Vertrag
        Vertrag_Variable
        Vertrag_Antwort
    End Enum

    ''' <summary>
    ''' Handed to scripts as the global python_tools on every InitEngineScopeCode call.
    ''' </summary>
    Public ReadOnly Property PythonTools As PythonTools = New PythonTools

    ''' <summary>
    ''' Passing force or non-empty code discards the engine and scope. Missing ones are then
    ''' created, and the given code, or My.Application.PythonCode when none is given, runs once per
    ''' scope. A second call with no arguments therefore skips execution but still runs the variable
    ''' assignments below.
    ''' </summary>
    Friend Shared Sub InitEngineScopeCode(Optional force As Boolean = False, Optional pythonCode As String = "")
        If force Or pythonCode <> "" Then
            _Engine = Nothing
            _ExecuteDone = False
            _Scope = Nothing
        End If

        If _Engine Is Nothing Then
            _Engine = Python.CreateEngine()
            _ExecuteDone = False
        End If

        If _Scope Is Nothing Then
            _Scope = _Engine.CreateScope()
            _ExecuteDone = False
        End If

        Try
            If Not _ExecuteDone Then
                If pythonCode <> "" Then
                    _Engine.Execute(pythonCode, _Scope)
                Else
                    _Engine.Execute(My.Application.PythonCode, _Scope)
                End If
                _ExecuteDone = True
            End If
        Catch ex As Exception
            ' Script errors are rethrown with a German prefix; the original exception is kept as
            ' InnerException.
            Throw New Exception("Fehler beim Initialisieren des Codes: " & ex.Message, ex)
        End Try
        Try
            ' Runs on every call, so any context set earlier is cleared back to None.
            _Scope.SetVariable("context", Nothing)
        Catch ex As Exception
            Throw New Exception("Fehler beim Initialisieren des Contextes: " & ex.Message, ex)
        End Try
        Try
            _Scope.SetVariable("python_tools", Instance.PythonTools)
        Catch ex As Exception
            Throw New Exception("Fehler beim Initialisieren der PythonTools: " & ex.Message, ex)
        End Try

    End Sub
    Friend Shared Sub SetScopeVariable(varname As String, value As Object)

    End Sub

    ''' <summary>
    ''' The header loads the CLR references the templates use; each global name is then bound to
    ''' None, giving lines such as "context = None", so the global statements in generated functions
    ''' resolve.
    ''' </summary>
    Friend Shared Function baseInitialize() As String
        Dim ret As String = "import clr
clr.AddReference('System.Core')
clr.AddReference('System.Windows.Forms')
import System
import System.Windows.Forms as WinForms
clr.ImportExtensions(System.Linq)

"
        For Each var In global_variables()
            ret += var & " = None" & vbCrLf
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Shows a Yes/No message box and returns True only for Yes, otherwise False.
    ''' </summary>
    Private Shared Function def_show_message() As String
        Return "def show_message(message):
    caption = 'PoprtaBilly'
    buttons = WinForms.MessageBoxButtons.YesNo
    result = WinForms.MessageBox.Show(message, caption, buttons)
    if result == WinForms.DialogResult.Yes:
        # WinForms.MessageBox.Show('Great, it's canceled!')
        # System.Console.Write('Erfolg')
        return True
    else:
        # print 'Sorry, something went wrong!'
        return False
"
    End Function

    ''' <summary>
    ''' The name is trimmed and lowercased, so " Event_Parse " with Vertrag_Variable yields "def
    ''' event_parse(vertrag, variable):"; Empty yields "()" with no parameters. Every body collects
    ''' diagnostic text in retval and returns it.
    ''' </summary>
    Friend Shared Function baseDef(functionName As String, Optional Arguments As pythonFunctionArguments = pythonFunctionArguments.Empty) As String

        Dim ret As String = "def " & functionName.Trim.ToLower & "("
        Select Case Arguments
            Case pythonFunctionArguments.Vertrag
                ret += "vertrag"
            Case pythonFunctionArguments.Vertrag_Variable
                ret += "vertrag, variable"
            Case pythonFunctionArguments.Vertrag_Antwort
                ret += "vertrag, antwort"
        End Select

        ret += "):" & vbCrLf

        ret += "    global context" & vbCrLf
        ret += "    global python_tools" & vbCrLf

        ret += "    retval = ''" & vbCrLf
        ' Missing globals are reported in the returned text rather than raised, so the caller
        ' still gets a string.
        ret += "    if python_tools is None:" & vbCrLf
        ret += "        retval += 'python_tools is None!\n'" & vbCrLf
        ret += "    if context is None:" & vbCrLf
        ret += "        retval += 'context is None!\n'" & vbCrLf

        Select Case Arguments
            Case pythonFunctionArguments.Vertrag_Antwort
                ret += "    # Das retval macht bei dieser Methode keinen Unterschied" & vbCrLf
                ret += "    # Wir könnten das höchstens als Meldung ausgeben, aber das kann python auch selbst machen" & vbCrLf
                ret += "    # retval += 'antwort.Frage.Name = %s\n' % antwort.Frage.Name" & vbCrLf
                ret += "    pg = vertrag.VersichererAlt.Pauschalgarantie" & vbCrLf
                ret += "    # retval += 'VersichererAlt.Pauschalgarantie = %s\n' % vertrag.VersichererAlt.Pauschalgarantie" & vbCrLf
                ret += "    # retval += 'vertrag.GruppenVertragsNummerNeu = %s\n' % vertrag.GruppenVertragsNummerNeu" & vbCrLf
                ' The answer is only changed when the old insurer has a flat guarantee, a new
                ' group contract number exists and the question name matches case-insensitively;
                ' the change is then saved through context.
                ret += "    if pg and vertrag.GruppenVertragsNummerNeu:" & vbCrLf
                ret += "        if antwort.Frage.Name.lower() == 'kollektivtarifverlust':" & vbCrLf
                ret += "            antwort.SetAntwortErstePositive()" & vbCrLf
                ret += "            context.SaveChanges()" & vbCrLf
                ret += "            retval += 'Frage = %s\n' % antwort.Frage" & vbCrLf
                ret += "            retval += 'Antwort = %s\n' % antwort.AntwortOption" & vbCrLf
            Case pythonFunctionArguments.Vertrag
                ret += "    jahr = vertrag.AngelegtJahr" & vbCrLf
                ret += "    if jahr == '2013':" & vbCrLf
                ret += "        pass" & vbCrLf

            Case pythonFunctionArguments.Vertrag_Variable
                ret += "    pg = vertrag.VersichererAlt.Pauschalgarantie" & vbCrLf
                ' Only the variable "dynamiktext" (any case) is handled; every other name returns
                ' only the diagnostic text.
                ret += "    if variable.lower() == 'dynamiktext':" & vbCrLf
                ret += "        # retval += 'TM=DynamikText:\n'" & vbCrLf
                ret += "        if vertrag.Besteuerung and 'mit Dynamik' in vertrag.Besteuerung.Bezeichnung:" & vbCrLf
                ret += "            retval += python_tools.get_wert('DynamikText')" & vbCrLf
                ret += "        # else:" & vbCrLf
                ret += "        #     retval += vertrag.Besteuerung.Bezeichnung" & vbCrLf

        End Select

        ret += "    return retval" & vbCrLf
        Return ret
    End Function

    ''' <summary>
    ''' Global defaults come first, then show_message, then one handler definition per
    ''' event_handlers entry, each appended through AddMethodHead.
    ''' </summary>
    Friend Shared Function baseCode() As String
        Dim ret As String = baseInitialize()
        ret += def_show_message()
        ret += vbCrLf & vbCrLf
        For Each func In event_handlers()
            AddMethodHead(ret, func.Key, func.Value)
        Next
        Return ret
    End Function

    ''' <summary>
    ''' For a variable name x, emits a try block that appends "x.Text ist gesetzt auf …" when x has
    ''' a Text attribute, its plain value otherwise, a "NICHT gesetzt" note when x is falsy, and any
    ''' exception text, then returns retval.
    ''' </summary>
    Private Shared Function AddBody(variable As String) As String
        Dim ret As String = ""
        ret += "    try:" & vbCrLf
        ret += "        if " & variable & ":" & vbCrLf
        ret += "            pass" & vbCrLf
        ret += "            if hasattr(" & variable & ",'Text'):" & vbCrLf
        ret += "                retval += '" & variable & ".Text ist gesetzt auf %s \n' % " & variable & ".Text" & vbCrLf
        ret += "            else:" & vbCrLf
        ret += "                retval += '" & variable & " ist gesetzt auf %s \n' % " & variable & vbCrLf
        ret += "        else:" & vbCrLf
        ret += "            pass" & vbCrLf
        ret += "            retval += '" & variable & " ist NICHT gesetzt! \n'" & vbCrLf
        ret += "    except Exception as e:" & vbCrLf
        ret += "         retval += 'Fehler beim Auswerten von " & variable & " %s \n' % e" & vbCrLf
        ret += "    return retval" & vbCrLf
        ret += "" & vbCrLf
        Return ret
    End Function



    ''' <summary>
    ''' Appends to Code through ByRef and also returns the same updated string.
    ''' </summary>
    Friend Shared Function AddMethodHead(ByRef Code As String, MethodName As String, Arguments As pythonFunctionArguments) As String
        Code += vbCrLf
        Code += baseDef(MethodName, Arguments)
        Return Code
    End Function

#End Region
    ''' <summary>
    ''' Non-empty code forces a fresh engine that runs that code; otherwise the existing scope is
    ''' reused, running the default code if it has not run yet. All exceptions are swallowed, so a
    ''' script error or an unknown name both give False.
    ''' </summary>
    Friend Shared Function CheckIfMethodExists(methodName As String, Optional pythonCode As String = "") As Boolean
        Dim o As Object = Nothing
        Try
            If pythonCode <> "" Then
                InitEngineScopeCode(True, pythonCode)
            Else
                InitEngineScopeCode(False, "")
            End If
            Try
                o = _Scope.GetVariable(methodName)
            Catch ex As Exception

            End Try
        Catch ex As Exception
        End Try
        Return (o IsNot Nothing)
    End Function
#Region "properties"

    ''' <summary>
    ''' Built on first use; the shared list itself is returned, so changes made by a caller persist.
    ''' </summary>
    Friend Shared Function global_variables() As List(Of String)
        If _global_variables Is Nothing Then
            _global_variables = New List(Of String)
            With _global_variables
                .Add("current_arbeitnehmer")
                .Add("current_arbeitgeber")
                .Add("current_antwort")
                .Add("python_tools")
                .Add("context")
            End With

        End If
        Return _global_variables
    End Function

    ''' <summary>
    ''' Built on first use and returned as the shared dictionary, like global_variables.
    ''' </summary>
    Friend Shared Function event_handlers() As Dictionary(Of String, pythonFunctionArguments)
        If _event_handlers Is Nothing Then
            _event_handlers = New Dictionary(Of String, pythonFunctionArguments)
            With _event_handlers
                .Add("event_antwort_created", pythonFunctionArguments.Vertrag_Antwort)
                .Add("event_parse", pythonFunctionArguments.Vertrag_Variable)
            End With
        End If
        Return _event_handlers
    End Function

#End Region
    ''' <summary>
    ''' Unlike InitEngineScopeCode, keeps an existing engine and scope, so the code runs on top of
    ''' earlier definitions; it does not set context or python_tools, and it reports errors as
    ''' returned text instead of throwing. Empty code leaves _ExecuteDone unchanged.
    ''' </summary>
    Friend Shared Function prepare(pythonCode As String) As String
        If _Engine Is Nothing Then
            _Engine = Python.CreateEngine()
            _ExecuteDone = False
        End If

        If _Scope Is Nothing Then
            _Scope = _Engine.CreateScope()
            _ExecuteDone = False
        End If

        Try
            If pythonCode <> "" Then
                _Engine.Execute(pythonCode, _Scope)
                _ExecuteDone = True
            End If
        Catch ex As Exception
            Return "Fehler beim Initialisieren des Codes: " & ex.Message
        End Try
        Return ""
    End Function

    Friend Shared Function initialisiere(Optional pythonCode As String = "",
                                         Optional CurrentBookmarkName As String = "",
                                         Optional ByRef CurrentBookmarkValue As String = "",
                                         Optional WordInstance As Object = Nothing,
                                         Optional WordDocument As Object = Nothing,
                                         Optional SelectedPage As NavigationBarItem = Nothing) As String

        ' Only checks that a scope exists; the empty string signals success.
        If _Scope Is Nothing Then Return "Fehler: _Scope ist noch nicht erstellt / vorbereitet. Benutzern Sie prepare(code) zuerst, bevor Sie die Variablen initialisieren!"

        Return ""
    End Function

    ''' <summary>
    ''' Looks the name up in the scope and invokes it with no arguments; any lookup or script error
    ''' sets Fehler and returns a message instead of throwing.
    ''' </summary>
    Friend Shared Function CallMethod(Method As String, ByRef Fehler As Boolean) As String
        Dim result As Object
        Try
            Fehler = False
            result = _Scope.GetVariable(Method)()
        Catch ex As Exception
            Fehler = True
            Return "FEHLER beim Ausführen der Methode '" & Method & "': " & ex.Message
        End Try
        ' A None result becomes an empty string; anything else is converted with ToString.
        If result IsNot Nothing Then
            Return result.ToString
        Else
            Return ""
        End If
    End Function

End Class


''' <summary>
''' Exposed to scripts as python_tools; __str__ returns a fixed German description.
''' </summary>
Public Class PythonTools
    Public Function __str__() As String
        Return "Das hier sind die PythonTools!"
    End Function

End Class
