/*
 * Shared enumerations for the namespace. Members without explicit values number from 0, so an
 * unset field of any of these types reads as its first member, such as OleDb, FromAccess or
 * SkipLine.
 */
namespace PrisaLin
{
    public enum ProviderType { OleDb, SqlClient, OracleClient };
    public enum FlatFileType { FixedLength = 0, Delimited = 1, FixedLengthNoHeader = 2, Excel = 3, Excel2007 = 4, Access = 5, Access2007 = 6, CSV = 7 };
    public enum LineErrorRecoveryAction { SkipLine = 0, Fail = 1 };
    public enum TruncateStatus { TruncateSuccessful = 0, DeleteSuccessful = 1, TruncateFailed = 2, TableAlreadyEmpty = 3 };
    public enum DTSJobParameterType { FromAccess, FromAccessTable, FromAccessTables, FromAccess2007Table, FromAccess2007Tables, FromCSV, FromDatabase, FromDatabaseDirect, FromDatabaseTables, FromExcel, FromFlatFile, ToCSV, ToDatabase, ToDatabaseTable, ToFlatFile };
}
