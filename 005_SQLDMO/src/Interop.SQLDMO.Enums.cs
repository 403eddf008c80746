/*
 * Enums for the interop parameters. C# numbers members from 0 in declaration order, so each
 * Default member and SQLDMODep_Parents is 0.
 */
#pragma warning disable 1591

namespace SQLDMO
{
    // The enumerations that these files use, with the members that they name.

    public enum SQLDMO_OBJECT_TYPE
    {
    }

    public enum SQLDMO_SCRIPT_TYPE
    {
        SQLDMOScript_Default
    }

    public enum SQLDMO_SCRIPT2_TYPE
    {
        SQLDMOScript2_Default
    }

    /// <summary>
    /// SQLDMOPriv_AllObjectPrivs is 0 and SQLDMOPriv_Execute is 1. These are the ListPermissions
    /// defaults of _UserDefinedFunction and _StoredProcedure.
    /// </summary>
    public enum SQLDMO_PRIVILEGE_TYPE
    {
        SQLDMOPriv_AllObjectPrivs,
        SQLDMOPriv_Execute
    }

    public enum SQLDMO_DEPENDENCY_TYPE
    {
        SQLDMODep_Parents
    }

    public enum SQLDMO_NOTIFY_TYPE
    {
    }

    public enum SQLDMO_ENUMNOTIFY_TYPE
    {
    }

    public enum SQLDMO_BCP_CODEPAGE_TYPE
    {
    }

    public enum SQLDMO_SRVOPTION_TYPE
    {
    }
}
