' Stand-in for the Oracle.ManagedDataAccess.Client namespace, which UtilityFormNa imports but does
' not call; the Oracle client is not served and no Oracle server runs here.
Namespace Oracle.ManagedDataAccess.Client
End Namespace
