''' <summary>
''' Holds script names as Friend string constants, grouped under the commented work areas. Each
''' value is BS, a step number with an optional letter, the area abbreviation, then GET or SET and
''' the action, as in BS03a_EL_SET_PRINT. Step numbers are not unique: BS13 serves ULGetText,
''' ULGetCheck and ULSetEnd alike, so a value must be used whole and never rebuilt from its parts.
''' Nor do the numbers follow the order of the areas, since the IV entries (BS28 to BS30) come after
''' the ENT entries (BS31).
''' </summary>
Public Class ScriptNames
    'Login
    Friend Const LoginGetLogin = "BS00_LOGIN_GET_LOGIN"
    Friend Const LoginLight = "BS00_LOGIN_LIGHT"
    Friend Const MenuRights = "BS00_GET_MENU_RIGHTS"
    Friend Const SetStandort = "BS00_SET_USER_STANDORT"
    Friend Const SetLog = "BS00_SET_USER_LOG"

    'Einlagerung
    Friend Const ELGetPos = "BS01_EL_GET_POS"
    Friend Const ELSetCancel = "BS02_EL_SET_CANCEL"
    Friend Const ELSetEnd = "BS02_EL_SET_END"
    Friend Const ELSetPos = "BS03_EL_SET_POS"
    Friend Const ELSetPrint = "BS03a_EL_SET_PRINT"
    Friend Const ELGetInfo = "BS04_EL_GET_INFO"

    'Retoure
    Friend Const RETGetPos = "BS05_RET_GET_POS"
    Friend Const RETSetCancel = "BS06_RET_SET_CANCEL"
    Friend Const RETSetEnd = "BS06_RET_SET_END"
    Friend Const RETSetPos = "BS08_RET_SET_POS"

    'Reparatur
    Friend Const REPGetPos = "BS09_REP_GET_POS"
    Friend Const REPSetCancel = "BS10_REP_SET_CANCEL"
    Friend Const REPSetEnd = "BS10_REP_SET_END"
    Friend Const REPSetPrint = "BS11a_REP_SET_PRINT"
    Friend Const REPGetInfo = "BS11_REP_GET_INFO"
    Friend Const REPSetPos = "BS12_REP_SET_POS"


    'Umlagerung
    Friend Const ULGetText = "BS13_UL_GET_TEXT"
    Friend Const ULGetCheck = "BS13_UL_GET_CHECK"
    Friend Const ULSetPos = "BS14_UL_SET_POS"
    Friend Const ULSetEnd = "BS13_UL_SET_END"

    'Kommissionierung
    Friend Const KOGetPos = "BS15_KO_GET_POS"
    Friend Const KOSetCancel = "BS15_KO_SET_CANCEL"
    Friend Const KOSetEnd = "BS16_KO_SET_END"
    Friend Const KOSetPause = "BS16_KO_SET_PAUSE"
    Friend Const KOSetPos = "BS17_KO_SET_POS"

    'Kommissionsabfrage
    Friend Const KOFGetPos = "BS18_KOF_GET_POS"
    Friend Const KOFSetPos = "BS21_KOF_SET_POS"
    Friend Const KOFSetEnd = "BS19_KOF_SET_END"

    'Versand
    Friend Const VEGetPos1 = "BS24_VE_GET_POS"
    Friend Const VEGetPos2 = "BS25_VE_GET_POS"
    Friend Const VESetEnd = "BS25_VE_SET_END"
    Friend Const VEGetSn = "BS26_VE_GET_SN"
    Friend Const VESetPos1 = "BS26_VE_SET_POS"
    Friend Const VESetPrint = "BS26a_VE_SET_PRINT"
    Friend Const VESetPos2 = "BS27_VE_SET_POS"


    'Enteisung
    Friend Const ENTGetInfo = "BS31_ENT_GET_INFO"
    Friend Const ENTSetPos = "BS31_ENT_SET_POS"

    'Inventur
    Friend Const IVGetPos = "BS28_IV_GET_POS"
    Friend Const IVSetEnd = "BS29_IV_SET_END"
    Friend Const IVGetInfo = "BS29_IV_GET_INFO"
    Friend Const IVSetPos = "BS30_IV_SET_POS"
End Class
