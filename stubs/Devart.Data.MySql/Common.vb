' Stand-in for Devart dotConnect for MySQL (not served by any registry): the Devart.Common base classes of command and parameter.
Imports System.Data.Common

Namespace Devart.Common

    ' The typed TableAdapters cast their commands to this base before ExecuteNonQuery.
    Public MustInherit Class DbCommandBase
        Inherits DbCommand
    End Class

    ' The typed TableAdapters cast their parameters to this base to set Value.
    Public MustInherit Class DbParameterBase
        Inherits DbParameter
    End Class

End Namespace
