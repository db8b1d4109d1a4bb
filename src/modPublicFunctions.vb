' Builds the reference tables of script keywords, operators and events that the editor shows to
' the user, and splits the editor's text into classes and their events by scanning for braces. It
' also fetches small shell icons into an ImageList and applies saved user settings to a SyntaxEdit
' control and its parser. KeyWords, Operators and EventsList stay Nothing until
' CreateKeyWordCollection runs, and each call to it replaces all three with fresh lists, so it
' must run before anything reads them. GetImageInIML depends on GetImageHandle, which wraps the
' shell32 SHGetFileInfo call. AddScriptTargetnamesToLexer only acts on a SyntaxEdit whose Lexer is
' already set, for example by SetRTBOptions when syntax colouring is enabled.
Option Explicit On

Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Drawing
Imports QWhale.Editor
Imports QWhale.Syntax.Lexer
Imports QWhale.Syntax
Imports QWhale.Syntax.Parsers

Module modPublicFunctions

    ''' <summary>
    ''' Filled by CreateKeyWordCollection. Some entries, such as "setglobalfog 0" and "wait random",
    ''' hold a space, so a keyword name is not always a single token. Several entries share one
    ''' parameter list instance.
    ''' </summary>
    Public KeyWords As List(Of clsKeyword)
    ''' <summary>
    ''' Holds two kinds of entries. The accum operators carry the "(global)accum " prefix and one
    ''' shared "index" parameter list. The state words for setstate ("default", "underconstruction",
    ''' "invisible") carry an empty prefix and empty parameter lists.
    ''' </summary>
    Public Operators As List(Of clsOperator)
    ''' <summary>
    ''' Event names that can head a block inside a class, each with its optional qualifier
    ''' parameters. Filled only by CreateKeyWordCollection.
    ''' </summary>
    Public EventsList As List(Of clsEvent)

    ''' <summary>
    ''' With Auto, the runtime picks the ANSI or Unicode entry point, and the string fields of
    ''' SHFILEINFO are marshalled to match. The call writes its results into psfi through ByRef.
    ''' cbFileInfo must be the marshalled size of the structure.
    ''' </summary>
    Public Declare Auto Function SHGetFileInfo Lib "shell32.dll" (ByVal pszPath As String, _
    ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, _
    ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr

    ''' <summary>
    ''' Shell flag that asks SHGetFileInfo to return an icon handle in hIcon and its system
    ''' image-list index in iIcon.
    ''' </summary>
    Public Const SHGFI_ICON As Integer = &H100
    ''' <summary>
    ''' Combined with SHGFI_ICON to ask for the small icon instead of the large one.
    ''' </summary>
    Public Const SHGFI_SMALLICON As Integer = &H1
    Public Const SHGFI_LARGEICON As Integer = &H0

    ''' <summary>
    ''' Field order, types and the fixed string sizes mirror the native SHFILEINFO layout.
    ''' Marshal.SizeOf and the native call both rely on this layout, so reordering or resizing a
    ''' field would corrupt the returned data.
    ''' </summary>
    Public Structure SHFILEINFO
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As Integer
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SIZECONST:=260)> _
        Public szDisplayName As String
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SIZECONST:=80)> _
        Public szTypeName As String
    End Structure

    Public nIndex As Integer = 0

    ''' <summary>
    ''' Rebuilds all three reference lists from scratch. Parameter lists are built in the
    ''' temporaries tempP, tempP2 and tempA. Each group reassigns a temporary to a new list before
    ''' filling it, because otherwise the next entry would also get the previous entry's parameters.
    ''' Entries added in a row without a reassignment share the very same list instance. For
    ''' example, wm_allied_respawntime and wm_axis_respawntime hold one list, so adding a parameter
    ''' to one changes both.
    ''' </summary>
    Public Sub CreateKeyWordCollection()

        KeyWords = New List(Of clsKeyword)
        Operators = New List(Of clsOperator)
        EventsList = New List(Of clsEvent)

        ' Starts empty, and the game_manager keyword below receives this empty list before tempP
        ' is replaced for SetGlobalFog.
        Dim tempP As New List(Of clsParameter)
        Dim tempP2 As List(Of clsParameter)
        ' Gets the single "index" parameter later and is not replaced until the final operator
        ' section. Every accum operator added in between therefore references this one list.
        Dim tempA As New List(Of clsParameter)
        ' Holds the operator-specific parameters that follow the accum index. It is replaced
        ' before each group of operators that take different arguments.
        tempP2 = New List(Of clsParameter)

        'Keyword section

        'General information
        KeyWords.Add(New clsKeyword("game_manager", "The default Class. Should be the first Class in every script. Its spawn Event is automatically raised at map start.", tempP))

        'SetGlobalFog - 0
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("duration", "The duration of the fog."))
        tempP.Add(New clsParameter("r", "The red color of the fog."))
        tempP.Add(New clsParameter("g", "The green color of the fog."))
        tempP.Add(New clsParameter("b", "The blue color of the fog."))
        tempP.Add(New clsParameter("depthForOpaque", "Depth until fog becomes opaque (non-transparent)."))
        ' The mode number is part of the stored name, so the two fog variants become separate
        ' keywords with different parameter lists (five parameters here, one for mode 1).
        KeyWords.Add(New clsKeyword("setglobalfog 0", "Changes the global fog in a map to a specific color and density.", tempP))

        'SetGlobalFog - 1
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("duration", "The duration of the fog."))
        KeyWords.Add(New clsKeyword("setglobalfog 1", "Changes the global fog in a map.", tempP))

        'Spawnrubble
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The targetname of the func_debris entity to spawn rubble from."))
        KeyWords.Add(New clsKeyword("spawnrubble", "Spawns rubble. Use in combination with func_debris.", tempP))

        'SetAutospawn
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetspawn", "The description key of the team_WOLF_objective entity."))
        tempP.Add(New clsParameter("team", "Use 0 for Axis, 1 for Allies."))

        KeyWords.Add(New clsKeyword("setautospawn", "Sets the autospawn of a team.", tempP))

        'wm_allied_respawntime
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("time", "The (respawn) time in seconds."))

        ' Both respawn-time keywords get the same tempP list that holds "time", because it is not
        ' replaced between these two adds.
        KeyWords.Add(New clsKeyword("wm_allied_respawntime", "Respawn time for Allies.", tempP))
        KeyWords.Add(New clsKeyword("wm_axis_respawntime", "Respawn time for Axis.", tempP))

        'wm_endround
        KeyWords.Add(New clsKeyword("wm_endround", "Ends the current round.", New List(Of clsParameter)))

        'wm_set_defending_team
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("team", "Use 0 for Axis, 1 for Allies."))
        KeyWords.Add(New clsKeyword("wm_set_defending_team", "Sets the defending team for the Stopwatch gametype.", tempP))

        'wm_set_round_timelimit
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("time", "The time to set the Timelimit to in minutes."))
        KeyWords.Add(New clsKeyword("wm_set_round_timelimit", "Sets the round timelimit. If any time has passed when you use this, the already elapsed time will be subtracted from 'time'.", tempP))

        'wm_setwinner
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("team", "Use 0 for Axis, 1 for Allies and -1 for a draw."))
        KeyWords.Add(New clsKeyword("wm_setwinner", "Sets the team that will be declared the winner at the end of the round. Note that the timelimit_hit event in the game_manager class will only be fired if the winner is set to 0 (Axis) or 1 (Allies)!", tempP))

        'accum
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("index", "The index of the accum. Valid indeces range from 0 to 9."))
        tempP.Add(New clsParameter("operator", "The operator (set, trigger_if_equal, etc) to use on this accum."))
        tempP.Add(New clsParameter("value", "The value to use with the current operator. Valid values range from −2147483648 to +2147483647."))
        ' accum and globalaccum below describe the same three parameters but get separate list
        ' instances, because tempP is replaced in between.
        KeyWords.Add(New clsKeyword("accum", "An accum can be used to store values and run code conditionally. Domain: current Class only.", tempP))

        'globalaccum
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("index", "The index of the globalaccum. Valid indeces range from 0 to 9, although it is recommended not to use 8 and 9 as they can cause problems, depending on the particular mod."))
        tempP.Add(New clsParameter("operator", "The operator (set, trigger_if_equal, etc) to use on this accum."))
        tempP.Add(New clsParameter("value", "The value to use with the current operator. Valid values range from −2147483648 to +2147483647."))
        KeyWords.Add(New clsKeyword("globalaccum", "A globalaccum is used the same as an accum and can be used to store values and run code conditionally. Domain: entire script.", tempP))

        'accum and globalaccum operators
        tempA.Add(New clsParameter("index", "The index of the (global)accum, from 0 to 9. For globalaccums, it is recommended not to use 8 and 9."))

        ' Shared by bitreset and bitset, the two operators that take a bit position.
        tempP2.Add(New clsParameter("bit_index", "The index of the bit to (re)set. Valid indeces range from 0 to 31."))

        ' The last argument is a display prefix with a trailing space. For accum operators it is
        ' "(global)accum ". The state-word operators at the end pass String.Empty.
        Operators.Add(New clsOperator("bitreset", "Clears (sets to 0) the number 'bit_index' bit in the accum.", tempA, tempP2, "(global)accum "))
        Operators.Add(New clsOperator("bitset", "Sets (sets to 1) the number 'bit_index' bit in the accum.", tempA, tempP2, "(global)accum "))

        ' A fresh list is needed here. Otherwise inc would also show the bit_index parameter added
        ' to the previous list.
        tempP2 = New List(Of clsParameter)
        tempP2.Add(New clsParameter("value", "The value to increase the accum value with. Use negative values to decrease."))
        Operators.Add(New clsOperator("inc", "Increases the value of an accum by a specified amount.", tempA, tempP2, "(global)accum "))

        tempP2 = New List(Of clsParameter)
        tempP2.Add(New clsParameter("max_value", "Upper bound of the random value generated."))
        Operators.Add(New clsOperator("random", "Sets the value of an accum to a random value between 0 and 'max_value'.", tempA, tempP2, "(global)accum "))

        tempP2 = New List(Of clsParameter)
        tempP2.Add(New clsParameter("value", "The value to use. Valid values range from −2147483648 to +2147483647."))
        Operators.Add(New clsOperator("set", "Sets the value of an accum.", tempA, tempP2, "(global)accum "))

        'ResetScript
        KeyWords.Add(New clsKeyword("resetscript", "Causes any currently running scripts to abort, in favour of the current script.", New List(Of clsParameter)))

        ' Replaced again so the two bit-test abort operators get only bit_index and not the value
        ' parameter of "set".
        tempP2 = New List(Of clsParameter)
        tempP2.Add(New clsParameter("bit_index", "The index of the bit to test. Valid indeces range from 0 to 31."))
        Operators.Add(New clsOperator("abort_if_bitset", "Aborts execution thread if the (global)accum number 'index' has the number 'bit_index' bit set.", tempA, tempP2, "(global)accum "))
        Operators.Add(New clsOperator("abort_if_not_bitset", "Aborts execution thread if the (global)accum number 'index' has the number 'bit_index' bit clear (not set).", tempA, tempP2, "(global)accum "))

        ' One list with a single "value" parameter is shared by the five compare-and-abort or wait
        ' operators below.
        tempP2 = New List(Of clsParameter)
        tempP2.Add(New clsParameter("value", "The value to test for."))
        Operators.Add(New clsOperator("abort_if_equal", "Aborts execution thread if the value of (global)accum number 'index' is equal to 'value'.", tempA, tempP2, "(global)accum "))
        Operators.Add(New clsOperator("abort_if_greater_than", "Aborts execution thread if the value of (global)accum number 'index' is greater than 'value'.", tempA, tempP2, "(global)accum "))
        Operators.Add(New clsOperator("abort_if_less_than", "Aborts execution thread if the value of (global)accum number 'index' is less than 'value'.", tempA, tempP2, "(global)accum "))
        Operators.Add(New clsOperator("abort_if_not_equal", "Aborts execution thread if the value of (global)accum number 'index' is not equal to 'value'.", tempA, tempP2, "(global)accum "))
        Operators.Add(New clsOperator("wait_while_equal", "Halts execution thread while the value of (global)accum number 'index' is equal to 'value'.", tempA, tempP2, "(global)accum "))

        ' trigger_if_equal takes three trailing arguments (value, class, event), so it gets its
        ' own list instead of reusing the one above.
        tempP2 = New List(Of clsParameter)
        tempP2.Add(New clsParameter("value", "The value to test for."))
        tempP2.Add(New clsParameter("class", "The Class containing the trigger Event to call."))
        tempP2.Add(New clsParameter("trigger_event", "The trigger Event to call."))
        Operators.Add(New clsOperator("trigger_if_equal", "Calls the specified trigger Event in the specified Class if the value of (global)accum number 'index' is equal to 'value'.", tempA, tempP2, "(global)accum "))

        'Trigger
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("class", "The Class containing the Event to trigger. Use 'self' for current Class. Use 'global' for all Classes."))
        tempP.Add(New clsParameter("trigger_event", "The Event to trigger."))
        KeyWords.Add(New clsKeyword("trigger", "Calls a specified Event in a specified Class", tempP))

        'Wait
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("duration", "The time to wait in milliseconds (1 s = 1000 ms)."))
        KeyWords.Add(New clsKeyword("wait", "Halts execution thread for specified amount of time.", tempP))

        'Wait random
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("min", "Minimum wait time in milliseconds (1 s = 1000 ms)."))
        tempP.Add(New clsParameter("max", "Maximum wait time in milliseconds (1 s = 1000 ms)."))
        KeyWords.Add(New clsKeyword("wait random", "Halts execution thread for a random amount of time.", tempP))

        'abortifwarmup
        tempP = New List(Of clsParameter)
        ' A fresh empty list, so abortifwarmup shows no parameters.
        KeyWords.Add(New clsKeyword("abortifwarmup", "Aborts execution thread if the game is in warmup mode.", tempP))

        ' alertentity and kill share this one-parameter list.
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The targetname of the entity."))
        KeyWords.Add(New clsKeyword("alertentity", "Alerts (uses) the specified entity.", tempP))
        KeyWords.Add(New clsKeyword("kill", "Kills all entities with the specified targetname.", tempP))

        'Remove
        tempP = New List(Of clsParameter)
        ' remove gets its own empty list, not the targetname list above, because tempP is replaced
        ' first.
        KeyWords.Add(New clsKeyword("remove", "Schedules the current entity to be freed on the next serverframe.", tempP))

        'wm_announce
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("text", "The text message to send."))
        KeyWords.Add(New clsKeyword("wm_announce", "Sends the specified text message to all clients in the popup message area.", tempP))

        'wm_announce_icon
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("icon", "A number specifiying which icon to use."))
        tempP.Add(New clsParameter("text", "The text message to send."))
        KeyWords.Add(New clsKeyword("wm_announce_icon", "Sends the specified text message to all clients in the popup message area, using the specified icon.", tempP))

        'wm_voiceannounce
        tempP = New List(Of clsParameter)
        ' The four voice-announce keywords below all share this two-parameter list of team and
        ' soundname.
        tempP.Add(New clsParameter("team", "Use 0 for Axis, 1 for Allies."))
        tempP.Add(New clsParameter("soundname", "The voice message, specified in the sounds file."))
        KeyWords.Add(New clsKeyword("wm_voiceannounce", "Broadcasts a voice message to the specified team.", tempP))
        KeyWords.Add(New clsKeyword("wm_addteamvoiceannounce", "Adds a voice message to the queue of sounds a player gets to hear when he joins a team.", tempP))
        KeyWords.Add(New clsKeyword("wm_removeteamvoiceannounce", "Removes a voice message from the queue of sounds a player gets to hear when he joins a team.", tempP))
        KeyWords.Add(New clsKeyword("wm_teamvoiceannounce", "Plays a voice message to the specified team.", tempP))

        'wm_objective_status
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("objective_number", "The number of the objective as in the objdata file."))
        tempP.Add(New clsParameter("team", "Use 0 for Axis, 1 for Allies."))
        tempP.Add(New clsParameter("status", "Use 0 for Neutral, 1 for Completed (tick) or 2 for Failed (cross)"))
        KeyWords.Add(New clsKeyword("wm_objective_status", "Sets the status (tick or cross image overlay) of an objective on the objective description in the limbo menu.", tempP))

        'wm_number_of_objectives
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("value", "The number of objectives."))
        KeyWords.Add(New clsKeyword("wm_number_of_objectives", "Sets the number of obectives in your map. Make sure this corresponds with the number of objectives in your objdata file!", tempP))

        'AttatchToTag
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The entity to connect to."))
        tempP.Add(New clsParameter("tagname", "The name of the tag to connect to."))
        KeyWords.Add(New clsKeyword("attachtotag", "Connets the current entity to the tag of the specified entity.", tempP))

        'ChangeModel
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("modelname", "The path to the new model."))
        KeyWords.Add(New clsKeyword("changemodel", "Changes the model of the current entity.", tempP))

        'Remapshader
        tempP = New List(Of clsParameter)
        ' Parameter descriptions are stored verbatim as display text, including notes and quoted
        ' examples.
        tempP.Add(New clsParameter("target_shader", "The shader to replace. NOTE: To revert back to the original shader, use target_shader twice! Eg: 'remapshader shader1 shader1'."))
        tempP.Add(New clsParameter("new_shader", "The new shader."))
        KeyWords.Add(New clsKeyword("remapshader", "Schedules the replacement of the target_shader by the new_shader. Note that only a maximum of 128 shaders can be remapped at one time.", tempP))

        'Remapshaderflush
        tempP = New List(Of clsParameter)
        KeyWords.Add(New clsKeyword("remapshaderflush", "Executes all schedules shader replacements set by remapshader. Note that only a maximum of 128 shaders can be remapped at one time.", tempP))

        'SetState
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The targetname of the entity."))
        ' Doubled quotes inside a VB string literal produce a single quote character, so the
        ' stored text shows "default", "invisible" and "underconstruction" in quotes. These match
        ' the state-word operators added at the end.
        tempP.Add(New clsParameter("state", "The new state of the entity. Use either ""default"", ""invisible"" or ""underconstruction""."))
        KeyWords.Add(New clsKeyword("setstate", "Sets the state of the specified entity. Often used to make entities (in)visible.", tempP))

        'AbortMove
        tempP = New List(Of clsParameter)
        KeyWords.Add(New clsKeyword("abortmove", "Stops movement of the current entity.", tempP))

        'AttatchToTrain
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The entity to follow."))
        tempP.Add(New clsParameter("distance", "The distance to follow the entity at."))
        ' The keyword name is stored with this exact spelling, so matching against script text
        ' depends on it. The description carries <b> markup for whatever renders it.
        KeyWords.Add(New clsKeyword("attatchtotrain", "Makes the current entity follow a specified entity with a specified distance. Please note the incorrect spelling of 'atta<b>t</b>chtotrain'!", tempP))

        'FaceAngles
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("pitch", "Rotation around the horizontal axis."))
        tempP.Add(New clsParameter("yaw", "Rotation around the vertical axis."))
        tempP.Add(New clsParameter("roll", "Rotation around the horizontal length axis."))
        ' A parameter name can list alternatives separated by "|". Literal words the user types
        ' verbatim are wrapped in <u> markup.
        tempP.Add(New clsParameter("duration | <u>gototime</u>", "Duration: time in milliseconds to turn. Gototime: use the duration calculated from the last gotomarker command."))
        ' This overload passes an extra Boolean. Entries with literal <u> words mostly pass True,
        ' the mg42 event passes False, and plain parameters omit it.
        tempP.Add(New clsParameter("<u>accel</u> | <u>deccel</u>", "Specify either 'accel' or 'deccel' for non-lineair acceleration or decceleration.", True))
        KeyWords.Add(New clsKeyword("faceangles", "Makes the current entity rotate to face the specified angles.", tempP))

        'FollowPath
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("direction", "The direction to follow in."))
        tempP.Add(New clsParameter("targetname", "The targetname of the path or spline to follow."))
        tempP.Add(New clsParameter("speed", "The speed in units per second."))
        tempP.Add(New clsParameter("<u>wait</u>", "Optionally specify 'wait' to make the execution thread halt until the move has completed.", True))
        tempP.Add(New clsParameter("<u>length</u>", "Optionally specify 'length' and a value.", True))
        ' Listed as an ordinary parameter right after the optional "length" word. Its description
        ' states it is needed only when "length" is given.
        tempP.Add(New clsParameter("value", "The value to use for the 'length' parameter. Required only if 'length' is specified."))
        KeyWords.Add(New clsKeyword("followpath", "Makes the current entity follow a path or spline. Required for attatchtotrain.", tempP))

        'FollowSpline
        tempP = New List(Of clsParameter)
        ' The first slot accepts either a direction or an accum reference. Both forms are written
        ' into one parameter name.
        tempP.Add(New clsParameter("direction | (global)accum [index]", "The direction to follow in. It is also possible to use a (global)accum register."))
        tempP.Add(New clsParameter("targetname", "The targetname of the path or spline to follow."))
        tempP.Add(New clsParameter("speed", "The speed in units per second."))
        tempP.Add(New clsParameter("<u>wait</u>", "Optionally specify 'wait' to make the execution thread halt until the move has completed.", True))
        tempP.Add(New clsParameter("<u>length</u>", "Optionally specify 'length' and a corresponding value.", True))
        tempP.Add(New clsParameter("value", "The value to use for the 'length' parameter. Required only if 'length' is specified."))
        tempP.Add(New clsParameter("<u>roll</u>", "Specify a start and end roll angle to make entity roll.", True))
        tempP.Add(New clsParameter("start_angle", "The start angle of the roll. Required only if 'roll' is specified."))
        tempP.Add(New clsParameter("end_angle", "The end angle of the roll. Required only if 'roll' is specified."))
        tempP.Add(New clsParameter("<u>dampin</u>", "Use 'dampin' for non-linear roll start.", True))
        tempP.Add(New clsParameter("<u>dampout</u>", "Use 'dampout' for non-linear roll end.", True))
        KeyWords.Add(New clsKeyword("followspline", "Extends the syntax of followpath with more options.", tempP))

        'GotoMarker
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The targetname of the entity to move towards."))
        tempP.Add(New clsParameter("speed", "The speed in units per second."))
        tempP.Add(New clsParameter("<u>accel</u> | <u>deccel</u>", "Specify either 'accel' or 'deccel' for non-lineair acceleration or decceleration.", True))
        tempP.Add(New clsParameter("<u>turntotarget</u>", "Specify 'turntotarget' to make the entity turn towards its target.", True))
        tempP.Add(New clsParameter("<u>wait</u>", "Specify 'wait' to halt the execution thread until the move has completed.", True))
        ' A literal word followed by a bracketed argument, combined into one parameter entry.
        tempP.Add(New clsParameter("<u>relative</u> [position_targetname]", "Use position relative to 'position_targetname'.", True))
        KeyWords.Add(New clsKeyword("gotomarker", "Moves the current entity towards a specified target with specified options.", tempP))

        'Halt
        tempP = New List(Of clsParameter)
        KeyWords.Add(New clsKeyword("halt", "Stops movement of the current entity.", tempP))

        'SetPosition
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The targetname of the entity to move to."))
        KeyWords.Add(New clsKeyword("setposition", "Instantly moves the current entity to the position of the specified target entity.", tempP))

        'SetRotation
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("pitchspeed", "Speed of the rotation around the horizontal axis."))
        tempP.Add(New clsParameter("yawspeed", "Speed of the rotation around the vertical axis."))
        tempP.Add(New clsParameter("rollspeed", "Speed of the rotation around the horizontal length axis."))
        KeyWords.Add(New clsKeyword("setrotation", "Sets the rotational velocity of the current entity.", tempP))

        'SetSpeed
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("x", "The speed in the horizontal x direction."))
        tempP.Add(New clsParameter("y", "The speed in the horizontal y direction."))
        tempP.Add(New clsParameter("z", "The speed in the vertical z direction."))
        tempP.Add(New clsParameter("<u>gravity</u> | <u>lowgravity</u>", "Specify either gravity or lowgravity to use non-linear movement.", True))
        KeyWords.Add(New clsKeyword("setspeed", "Sets the directional velocity of the current entity.", tempP))

        'StopRotation
        tempP = New List(Of clsParameter)
        KeyWords.Add(New clsKeyword("stoprotation", "Stops any rotation of the current entity.", tempP))

        'SetChargeTimeFactor
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("team", "Use 0 for Axis, 1 for Allies."))
        tempP.Add(New clsParameter("class", "Use either 'soldier', 'lieutenant' (field-ops), 'medic', 'engineer' or 'covertops' exactly, without quotes."))
        tempP.Add(New clsParameter("factor", "A value between 0.0 and 1.0 that determines the charge time."))
        KeyWords.Add(New clsKeyword("setchargetimefactor", "Sets the chargetime factor for the specified class and team. Often used for Command Posts.", tempP))

        'SetHQStatus
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("team", "Use 0 for Axis, 1 for Allies."))
        tempP.Add(New clsParameter("status", "?????????"))
        KeyWords.Add(New clsKeyword("sethqstatus", "Sets the HQ (Command Post) bonus for the specified team.", tempP))

        'AddTankAmmo
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The targetname of the entity."))
        tempP.Add(New clsParameter("amount", "The amount of ammo to add."))
        KeyWords.Add(New clsKeyword("addtankammo", "Adds a specified ammount of ammo to the ammo count of the specified entity.", tempP))

        'AllowTankEnter/Exit
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("<u>yes</u> | <u>no</u>", "Specify either 'yes' or 'no' to allow or disallow."))
        ' allowtankenter and allowtankexit share the single yes/no parameter list.
        KeyWords.Add(New clsKeyword("allowtankenter", "Allows or disallows players to mount the current entity.", tempP))
        KeyWords.Add(New clsKeyword("allowtankexit", "Allows or disallows players to unmount the current entity.", tempP))

        'SetDamagable
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The targetname of the entity."))
        tempP.Add(New clsParameter("status", "??????"))
        KeyWords.Add(New clsKeyword("setdamagable", "Sets damagable status of the specified entity.", tempP))

        'Construct
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The targetname of the entity."))
        KeyWords.Add(New clsKeyword("construct", "Constructs a  stage of the specified entity.", tempP))

        'constructible_chargebarreq
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("value", "The amount of chargebar required. Use a value between 0.0 and 1.0."))
        KeyWords.Add(New clsKeyword("constructible_chargebarreq", "Sets how much of a chargebar is required to construct the current entity.", tempP))

        'Constructible_weaponclass
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("value", "Use 1 (any weapon), 2 (satchel and stronger) or 3 (dynamite only)."))
        ' constructible_class and constructible_weaponclass are stored as two keywords with the
        ' same description and the same parameter list.
        KeyWords.Add(New clsKeyword("constructible_class", "Sets the class of the current constructible. Determines which weapons can be used to damage it.", tempP))
        KeyWords.Add(New clsKeyword("constructible_weaponclass", "Sets the class of the current constructible. Determines which weapons can be used to damage it.", tempP))

        'Constructible_constructxpbonus
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("value", "The amount of XP to give."))
        KeyWords.Add(New clsKeyword("constructible_constructxpbonus", "Determines how much XP the player finishing the construction recieves.", tempP))
        ' The construct and destruct XP bonus keywords share the one "value" parameter list.
        KeyWords.Add(New clsKeyword("constructible_destructxpbonus", "Determines how much XP the player destroying the construction recieves.", tempP))

        'constructible_duration
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("duration", "The duration in milliseconds."))
        KeyWords.Add(New clsKeyword("constructible_duration", "Sets the time it takes to construct the current entity.", tempP))

        'constructible_health
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("value", "The health."))
        KeyWords.Add(New clsKeyword("constructible_health", "Sets teh amount of health of the current entity.", tempP))

        'RepairMg42
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The targetname of the entity (MG42)."))
        KeyWords.Add(New clsKeyword("repairmg42", "Repairs the specified MG42 entity.", tempP))

        'SetModelFromBrushModel
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("targetname", "The func_brushmodel entity to use as a model."))
        tempP.Add(New clsParameter("<u>useoriginforpvs</u>", "??????"))
        tempP.Add(New clsParameter("<u>nonsolid</u>", "Specify 'nonsolid' to make the model non-solid."))
        KeyWords.Add(New clsKeyword("setmodelfrombrushmodel", "Sets the model of the current entity to the brushwork of the specified func_brushmodel entity.", tempP))

        'Disable/Enable/ToggleSpeaker
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("speakername", "The targetname of the speaker."))
        ' The three speaker keywords share one list that holds speakername.
        KeyWords.Add(New clsKeyword("disablespeaker", "Disables the specified speaker.", tempP))
        KeyWords.Add(New clsKeyword("enablespeaker", "Enables the specified speaker.", tempP))
        KeyWords.Add(New clsKeyword("togglespeaker", "Toggles the specified speaker.", tempP))

        'FadeAllSounds
        tempP = New List(Of clsParameter)
        tempP.Add(New clsParameter("<u>up</u> | <u>down</u>", "Specify either 'up' or 'down' to fade from current sound intensity to max, or to zero intensity."))
        tempP.Add(New clsParameter("time", "The time in milliseconds."))
        KeyWords.Add(New clsKeyword("fadeallsounds", "Fades all sounds up or down in the specified amount of time.", tempP))

        'StopSound
        KeyWords.Add(New clsKeyword("stopsound", "Stops any looping sounds for the current entity.", New List(Of clsParameter)))

        'Event section

        'Activate
        tempP = New List(Of clsParameter)
        ' Event parameters are qualifiers written after the event name, for example a team for
        ' activate.
        tempP.Add(New clsParameter("<u>axis</u> | <u>allies</u>", "The team that activated the entity. Can be omitted.", True))
        EventsList.Add(New clsEvent("activate", "Raised when the current entity has been activated, either by a specified team or by anything if the team is omitted.", tempP))

        'buildstart/built/decayed/destroyed
        tempP = New List(Of clsParameter)
        ' One qualifier list with four literal alternatives, shared by the four construction-stage
        ' events.
        tempP.Add(New clsParameter("<u>final</u> | <u>stage1</u> | <u>stage2</u> | <u>stage3</u>", "Specify either of the shown options to use specific Events.", True))
        EventsList.Add(New clsEvent("buildstart", "Raised when the construction of the specified stage of the current (multistage constructible) entity has started.", tempP))
        EventsList.Add(New clsEvent("built", "Raised when the construction of the specified stage of the current (multistage constructible) entity has finished.", tempP))
        EventsList.Add(New clsEvent("decayed", "Raised when the construction of the specified stage of the current (multistage constructible) entity has decayed.", tempP))
        EventsList.Add(New clsEvent("destroyed", "Raised when the specified stage of the current (multistage constructible) entity has been destroyed.", tempP))

        'Death
        tempP = New List(Of clsParameter)
        ' This empty list is not replaced until mg42, so death through spawn all share it.
        EventsList.Add(New clsEvent("death", "Raised when the current entity is killed.", tempP))

        'Defused
        EventsList.Add(New clsEvent("defused", "Raised when a dynamite is defused inside the current trigger_objective_info entity. Only raised for trigger_objective_info entities.", tempP))

        'Failed
        EventsList.Add(New clsEvent("failed", "Raised when the construction of the current entity is decayed.", tempP))

        'Message
        EventsList.Add(New clsEvent("message", "Contains a sequence of VO in a message.", tempP))

        'Pain
        EventsList.Add(New clsEvent("pain", "Raised when the entity is hurt (by shooting at it for example).", tempP))

        'Playerstart
        EventsList.Add(New clsEvent("playerstart", "Raised on client start.", tempP))

        'Rebirth
        EventsList.Add(New clsEvent("rebirth", "Raised when the alertentity command is called for this entity. Its health is restored.", tempP))

        'Spawn
        EventsList.Add(New clsEvent("spawn", "Raised when the current entity spawns into the game. A short wait is usually recommended before using any commands in this Event.", tempP))

        'Mg42
        tempP = New List(Of clsParameter)
        ' Unlike the other literal qualifiers, this entry passes False explicitly.
        tempP.Add(New clsParameter("<u>mount</u> | <u>unmount</u>", "Specify either 'mount' or 'unmount' to use specific Event.", False))
        EventsList.Add(New clsEvent("mg42", "Raised when a player mounts or unmounts the gun of the current script_mover entity.", tempP))

        'Trigger
        tempP = New List(Of clsParameter)
        ' The trigger event takes a user-chosen identifier rather than a literal word.
        tempP.Add(New clsParameter("identifier", "The name of the trigger. This name is used to identify this Event in other Classes / Events."))
        EventsList.Add(New clsEvent("trigger", "A user-defined Event with specified identifier (name).", tempP))

        'Operator section

        tempA = New List(Of clsParameter)
        tempP2 = New List(Of clsParameter)

        ' The empty prefix separates these setstate words from the accum operators, which all
        ' carry "(global)accum ".
        Operators.Add(New clsOperator("default", "Represents the default (visible) state of an entity. To be used in combination with the setstate Keyword.", tempA, tempP2, String.Empty))
        Operators.Add(New clsOperator("underconstruction", "Represents the constructing state of an entity. To be used in combination with the setstate Keyword.", tempA, tempP2, String.Empty))
        Operators.Add(New clsOperator("invisible", "Represents the invisible state of an entity. To be used in combination with the setstate Keyword.", tempA, tempP2, String.Empty))

    End Sub

    Public Function GetClasses(ByVal rtb As SyntaxEdit) As List(Of clsClass)

        Dim lineText As String
        ' A class object is created ahead of time and gets its name at the first "{". Name Is
        ' Nothing therefore means "no class open yet".
        Dim tempClass As New clsClass
        ' Likewise, an event whose Name is Nothing means no event is currently open. The "}"
        ' branch depends on this to tell an event end from a class end.
        Dim tempEve As New clsClassEvent
        ' Collects the text after the last brace line. Before a "{" it is the header, which may
        ' sit on the line above the brace. Inside an event it is the body.
        Dim gatheredText = ""
        Dim commentText = ""
        ' Index of the last line added to gatheredText. When the "{" is on its own line, this
        ' gives the header line as StartLine instead of the brace line.
        Dim nContextLine As Integer = 0

        Dim classList As New List(Of clsClass)

        ' Only the first test that matches decides a line's role. A line holding both "{" and "}"
        ' is treated as an opening, because "{" is checked first.
        For i As Integer = 0 To rtb.Lines.Count - 1
            lineText = rtb.Lines(i)

            If lineText.Contains("{") Then
                If tempClass.Name Is Nothing Then
                    ' The header is the gathered text plus this line with every "{" removed and
                    ' then trimmed. For "spawn" followed by "{" this yields "spawn", since Trim
                    ' also drops the line break between them.
                    tempClass.Name = (gatheredText & lineText).Replace("{", "").Trim
                    tempClass.Text = commentText

                    If lineText.Trim.StartsWith("{") Then
                        ' With the brace alone on a line, the header was the last gathered line.
                        ' In the example, "{" at index 1 gives StartLine 0.
                        tempClass.StartLine = nContextLine
                    Else
                        tempClass.StartLine = i
                    End If

                    ' The class is added to the result as soon as it opens. Events and EndLine set
                    ' later on the same object therefore appear in the returned list.
                    classList.Add(tempClass)
                    ' Both buffers are cleared so the header and comments are not carried into the
                    ' next event's name or body.
                    gatheredText = String.Empty
                    commentText = String.Empty
                Else
                    ' Any "{" line inside a named class opens an event under it. There is no
                    ' separate nesting count.
                    tempEve.Name = (gatheredText & lineText).Replace("{", "").Trim
                    tempEve.Comments = commentText

                    If lineText.Trim.StartsWith("{") Then
                        tempEve.StartLine = nContextLine
                    Else
                        tempEve.StartLine = i
                    End If

                    ' Added at open time. The body and end line set at the matching "}" still show
                    ' up through the same object.
                    tempClass.Events.Add(tempEve)
                    gatheredText = String.Empty
                    commentText = String.Empty
                End If

            ElseIf lineText.Contains("}") Then
                ' With no event open, the brace closes the class. A new empty class object makes
                ' the next "{" start a new class.
                If tempEve.Name Is Nothing Then
                    ' EndLine is the index of the closing-brace line, for example 6 in the sample
                    ' above.
                    tempClass.EndLine = i
                    tempClass = New clsClass
                Else
                    ' At this point gatheredText holds the event body, the lines between its '{' and
                    ' '}', each ended with a line break.
                    tempEve.Text = gatheredText
                    ' The event ends on the line with "}". A new event object then marks that no
                    ' event is open.
                    tempEve.EndLine = i
                    gatheredText = String.Empty
                    tempEve = New clsClassEvent
                End If
            Else
                ' Comment lines are found by their leading "//" after leading whitespace.
                If lineText.TrimStart().StartsWith("//") Then
                    ' True unless both a class and an event are open. Comments between blocks are
                    ' collected as the next header's description, while comments inside an event
                    ' body stay in the body text.
                    If tempEve.Name Is Nothing OrElse tempClass.Name Is Nothing Then
                        commentText &= lineText
                        commentText &= Environment.NewLine
                        ' Skipping the rest keeps a collected comment out of gatheredText and
                        ' leaves nContextLine unchanged, so a comment between a header and its "{"
                        ' does not move StartLine.
                        Continue For
                    End If
                End If

                gatheredText &= lineText
                gatheredText &= Environment.NewLine
                ' Records this line as the most recent content line, which is used when the next
                ' "{" stands alone on its line.
                nContextLine = i
            End If
        Next

        ' Classes are returned in the order their opening braces appear.
        Return classList
    End Function

    ''' <summary>
    ''' Asks the shell for the small icon of the given path and returns the whole filled structure.
    ''' Callers read hIcon for the icon handle and iIcon for its index in the system image list.
    ''' </summary>
    Public Function GetImageHandle(ByVal file As String) As SHFILEINFO

        Dim shfi As New SHFILEINFO
        ' The string fields are set to full-length buffers of null characters, 260 and 80
        ' characters, matching the fixed sizes declared for marshalling.
        shfi.szDisplayName = New String(Chr(0), 260)
        shfi.szTypeName = New String(Chr(0), 80)

        ' The flags combine to &H101, asking for an icon handle in its small size. The structure
        ' size passed is the marshalled size, not the managed one. The function's return value is
        ' not used.
        SHGetFileInfo(file, 0, shfi, Runtime.InteropServices.Marshal.SizeOf(shfi), SHGFI_ICON Or SHGFI_SMALLICON)

        Return shfi
    End Function

    ''' <summary>
    ''' Returns the ImageList index of the file's icon. Images are keyed by the icon's system
    ''' image-list index written as text, so an icon already in the list is not added again.
    ''' </summary>
    Public Function GetImageInIML(ByVal path As String, ByVal iml As ImageList) As Integer

        ' Only hIcon and iIcon of the returned structure are used here.
        Dim info As SHFILEINFO = GetImageHandle(path)

        ' The key is the system image-list index as text. Two files whose icons share one system
        ' index, for example two files of the same type reporting index 5, both map to key "5" and
        ' add one image.
        If iml.Images.ContainsKey(info.iIcon.ToString()) = False Then
            ' Icon.FromHandle wraps the returned icon handle so the ImageList can take it as an
            ' image under the new key.
            iml.Images.Add(info.iIcon.ToString(), Icon.FromHandle(info.hIcon))
        End If

        ' Assigning to the function name sets the return value. IndexOfKey gives the position of
        ' the keyed image, whether it was just added or was already present.
        GetImageInIML = iml.Images.IndexOfKey(info.iIcon.ToString())
    End Function

    ''' <summary>
    ''' Removes entities that EntityComparer counts as equal. The first one in source order is
    ''' kept.
    ''' </summary>
    Public Function Distinct(Of T As clsEntity)(ByVal source As IEnumerable(Of T)) As IEnumerable(Of T)
        ' Enumerable.Distinct is deferred, so the source is read only when the result is
        ' enumerated. It yields the first occurrence of each equal group in source order.
        Return Linq.Enumerable.Distinct(source, New EntityComparer(Of T))
    End Function

    ''' <summary>
    ''' Reloads the saved user settings and applies them to the editor control, its parser and, when
    ''' given, the document form. Gutter, outlining, separator and indentation options are gathered
    ''' in a SyntaxSettings object and applied in one ApplyToEdit call. Indentation, brace and
    ''' colour options are then set directly on the control, so they take effect after ApplyToEdit.
    ''' Each on/off option is cleared before it is set again, so switching a setting off removes its
    ''' flag. The parser's colour scheme is overwritten only when the custom scheme is enabled.
    ''' </summary>
    Public Sub SetRTBOptions(ByVal RTB As SyntaxEdit, ByVal parser As VbParser, Optional ByVal doc As frmDoc = Nothing)

        Dim settings As My.MySettings = My.Settings
        ' Reload re-reads the persisted values, so settings saved from elsewhere since start-up
        ' are picked up. Unsaved in-memory changes to My.Settings are discarded.
        settings.Reload()

        ' With no parser passed, the control's current lexer is left as it is. Syntax colouring
        ' can then be neither turned on nor off by this call.
        If parser IsNot Nothing Then
            If settings.Syntax Then
                RTB.Lexer = parser
            Else
                ' Removing the lexer turns off syntax colouring. AddScriptTargetnamesToLexer then
                ' does nothing for this control.
                RTB.Lexer = Nothing
            End If
        End If

        Dim sett As New Dialogs.SyntaxSettings()

        sett.AllowOutlining = settings.Outline
        ' The gutter options start from this fixed base value each time, so flags set by an
        ' earlier call do not remain. The line-number flag and the other flag below are then
        ' added.
        sett.GutterOptions = CType(8, GutterOptions)
        If settings.DrawLinenumbers Then
            sett.GutterOptions = sett.GutterOptions Or GutterOptions.PaintLineNumbers
        End If
        If settings.DrawLineMod Then
            sett.GutterOptions = sett.GutterOptions Or CType(16, GutterOptions)
        End If
        If settings.HighlightLine Then
            ' SeparatorOptions keeps the default held by the new SyntaxSettings object and only
            ' gains the current-line highlight here.
            sett.SeparatorOptions = sett.SeparatorOptions Or SeparatorOptions.HighlightCurrentLine
        End If
        sett.UseSpaces = settings.UseSpaces

        ' Everything collected in sett takes effect at this point. The direct assignments below
        ' come after it.
        sett.ApplyToEdit(RTB)

        ' The gutter background is a fixed colour that no setting changes.
        RTB.Gutter.BrushColor = Color.FromArgb(255, 240, 246, 254)
        ' Clearing the flag first and setting it again only when enabled keeps the control in line
        ' with the setting, whichever state it was in before.
        RTB.IndentOptions = RTB.IndentOptions And Not TextSource.IndentOptions.AutoIndent
        If settings.AutoIndent Then
            RTB.IndentOptions = RTB.IndentOptions Or TextSource.IndentOptions.AutoIndent
        End If
        ' Highlight is cleared first. When matching is on, the options are then set to exactly
        ' Highlight, not OR-ed with what was there.
        RTB.Braces.BracesOptions = RTB.Braces.BracesOptions And Not TextSource.BracesOptions.Highlight
        If settings.MatchBraces Then
            RTB.Braces.BracesOptions = TextSource.BracesOptions.Highlight
        End If
        RTB.Braces.ForeColor = settings.BraceForeColor
        RTB.Braces.BackColor = settings.BraceBackColor
        ' Bold, italic and underline are all cleared and then added back one by one. For example,
        ' with only BraceBold and BraceUnderline set, the brace style ends up Bold Or Underline.
        RTB.Braces.FontStyle = RTB.Braces.FontStyle And Not (FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
        If settings.BraceBold Then
            RTB.Braces.FontStyle = RTB.Braces.FontStyle Or FontStyle.Bold
        End If
        If settings.BraceItalic Then
            RTB.Braces.FontStyle = RTB.Braces.FontStyle Or FontStyle.Italic
        End If
        If settings.BraceUnderline Then
            RTB.Braces.FontStyle = RTB.Braces.FontStyle Or FontStyle.Underline
        End If

        ' doc is optional. Callers without a document form skip the class and event list panel.
        If doc IsNot Nothing Then
            doc.SplitContainer1.Visible = settings.ShowClassEventLists
        End If

        If settings.Intel AndAlso parser IsNot Nothing Then
            ' The flag value is combined into the parser's existing options with Or.
            parser.Options = parser.Options Or CType(32, SyntaxOptions)
        End If

        RTB.Outlining.UseRoundRect = True

        ' The cast to Lexer reaches the Scheme of the passed parser. Each style index below gets
        ' the fore and back colour pair from the settings with the matching prefix. Index 7 is not
        ' assigned here.
        If settings.UseCustomScheme AndAlso parser IsNot Nothing Then

            Dim scheme As ILexScheme = CType(parser, Lexer).Scheme

            scheme.Styles(0).ForeColor = settings.txtForeColor
            scheme.Styles(0).BackColor = settings.txtBackColor

            scheme.Styles(1).ForeColor = settings.numForeColor
            scheme.Styles(1).BackColor = settings.numBackColor

            scheme.Styles(2).ForeColor = settings.kwForeColor
            scheme.Styles(2).BackColor = settings.kwBackColor

            scheme.Styles(3).ForeColor = settings.opForeColor
            scheme.Styles(3).BackColor = settings.opBackColor

            scheme.Styles(4).ForeColor = settings.evntForeColor
            scheme.Styles(4).BackColor = settings.evntBackColor

            scheme.Styles(5).ForeColor = settings.entForeColor
            scheme.Styles(5).BackColor = settings.entBackColor

            scheme.Styles(6).ForeColor = settings.comForeColor
            scheme.Styles(6).BackColor = settings.comBackColor

            scheme.Styles(8).ForeColor = settings.strForeColor
            scheme.Styles(8).BackColor = settings.strBackColor

            ' Clears only the local reference. The style changes were made on the parser's own
            ' scheme object.
            scheme = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Makes the script and target names of map entities known to the lexer so they get their own
    ''' style. The names go into a new reserved-word set under the block named "idents" in the
    ''' lexer's first state. Nothing happens without a lexer, without a first state, or when no
    ''' block has that name. Each successful call adds another set to that block.
    ''' </summary>
    Public Sub AddScriptTargetnamesToLexer(ByVal RTB As SyntaxEdit, ByVal ents As List(Of clsEntity))
        If RTB.Lexer IsNot Nothing Then

            Dim state As ILexState = RTB.Lexer.Scheme.States(0)

            If state IsNot Nothing Then

                Dim idx As Integer = -1

                ' DefaultIfEmpty(-1).First yields -1 when no block is named "idents", and the
                ' index of the first such block otherwise.
                idx = (From b As ILexSyntaxBlock In state.Blocks.Values Where b.Name = "idents" Select b.Index).DefaultIfEmpty(-1).First

                If idx <> -1 Then
                    ' The block's Index is used as its position in Blocks.Values. The entity names
                    ' are added to a newly created set, not to an existing one.
                    Dim reswordSet As ILexReswordSet = RTB.Lexer.Scheme.States(0).Blocks.Values(idx).ReswordSets.AddLexReswordSet()

                    For Each ent As clsEntity In ents
                        ' Empty names are skipped, and the Contains check keeps each name once in
                        ' this set. For example, an entity with ScriptName "door1" and another
                        ' with TargetName "door1" add "door1" only once.
                        If ent.ScriptName <> String.Empty AndAlso Not reswordSet.Reswords.Contains(ent.ScriptName) Then
                            reswordSet.AddResword(ent.ScriptName)
                        End If
                        If ent.TargetName <> String.Empty AndAlso Not reswordSet.Reswords.Contains(ent.TargetName) Then
                            reswordSet.AddResword(ent.TargetName)
                        End If
                    Next

                    ' FirstOrDefault gives Nothing when the scheme has no style named
                    ' "scripttargetnames". The set is then given no style.
                    Dim targetScript As ILexStyle = (From lx As ILexStyle In RTB.Lexer.Scheme.Styles Where lx.Name = "scripttargetnames" Select lx).FirstOrDefault

                    reswordSet.ReswordStyle = targetScript
                End If
            End If
        End If
    End Sub

#Region "Comparer"
    ''' <summary>
    ''' Equality comparer for entities, used by Distinct. Two entities count as equal when their
    ''' ClassName, ScriptName and TargetName strings are all equal.
    ''' </summary>
    Public Class EntityComparer(Of T As clsEntity)
        Implements System.Collections.Generic.IEqualityComparer(Of T)

        Public Overloads Function Equals(ByVal x As T, ByVal y As T) As Boolean _
        Implements System.Collections.Generic.IEqualityComparer(Of T).Equals
            ' VB's And evaluates all three comparisons without short-circuiting. The result is
            ' still True only when all three fields match.
            Return x.ClassName = y.ClassName And x.ScriptName = y.ScriptName And x.TargetName = y.TargetName
        End Function

        Public Overloads Function GetHashCode(ByVal obj As T) As Integer _
        Implements System.Collections.Generic.IEqualityComparer(Of T).GetHashCode
            Return obj.GetHashCode
        End Function
    End Class
#End Region

End Module
