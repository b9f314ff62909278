/*
 * Holds shared settings and named string constants used by the library. CommonConstant has mutable
 * static fields that start empty, or at 1 for the retry count, and are meant to be set at run
 * time; Logs builds its log folder from UserDataFolder. The other classes hold only compile-time
 * constants: single characters, digit strings, configuration key names, message texts, exception
 * keys, and, nested under SqlConstant, database column, stored procedure and parameter names.
 * Because the SQL names are looked up by their text, each value must match the database exactly.
 */
namespace com.zaldedor.CoreLibrary.Core
{
    /// <summary>
    /// It contains the Common Constant
    /// </summary>
    public class CommonConstant
    {
        /// <summary>
        /// Static and mutable, so every caller in the process shares one value, and a later
        /// assignment replaces it for everyone.
        /// </summary>
        public static string Installpath = "";
        public static string UserDefinePath = "";
        /// <summary>
        /// Logs appends "Logs" to this value with no separator, so it must end with a path
        /// separator. While it is still empty, the log folder is the relative path "Logs" under the
        /// current working directory.
        /// </summary>
        public static string UserDataFolder = "";
        public static string TempPath = "";
        /// <summary>
        /// These credentials start empty and stay empty until the application assigns them.
        /// </summary>
        public static string ServiceUserName = "";
        public static string ServicePassword = "";
        /// <summary>
        /// Starts at 1; any other value must be assigned at run time.
        /// </summary>
        public static int retryCount = 1;
    }

    /// <summary>
    /// Each value is a one-character string rather than a char, so it can be joined directly with
    /// other strings.
    /// </summary>
    public class Operators
    {
        public const string backSlash = "\\";
        public const string frontSlash = "/";
        public const string AtTheRate = "@";
        public const string plus = "+";
        public const string minus = "-";
        public const string similar = "~";
        public const string colon = ":";
        public const string opencarlibraket = "{";
        public const string closecarlibraket = "}";
        public const string comma = ",";
        public const string underscore = "_";
    }
    /// <summary>
    /// The digits are held as strings, not numbers, for building text.
    /// </summary>
    public class Numerics
    {
        public const string zero = "0";
        public const string one = "1";
        public const string two = "2";
        public const string three = "3";
        public const string four = "4";
        public const string five = "5";
        public const string six = "6";
        public const string seven = "7";
        public const string eight = "8";
        public const string nine = "9";

    }
    /// <summary>
    /// It contains the Common Constant
    /// </summary>
    public class StringConstant
    {
        /// <summary>
        /// Key names for configuration lookups. The values logging and logfilesize have the same
        /// text as the AppSettings keys that Logs reads with literal strings.
        /// </summary>
        public const string InstallPath = "InstallPath";
        public const string LogFolder = "Logs";
        public const string Cnstr = "Cnstr";
        public const string TempPath = "TempPath";
        public const string TempExtention = ".tmp";
        public const string TempFolder = "Temp";
        public const string sprvalueinsert = "inserted";
        public const string sprvalueupdate = "updated";
        public const string UserDefinePath = "UserDefinePath";
        /// <summary>
        /// This is a bare host name with no scheme or path.
        /// </summary>
        public const string google = "www.google.com";
        /// <summary>
        /// Produces 21 digits with no separators: two for the day, two for the month, four for the
        /// year, two each for the 24-hour hour, minutes and seconds, and seven for fractional
        /// seconds.
        /// </summary>
        public const string datetimeformat = "ddMMyyyyHHmmssfffffff";
        public const string ConfirmPopupMessage = "@fileName is Update Successfully.";
        public const string ConfirmPopupNotes = "please note this os a ";
        public const string MessageBoxCaption = "Confirmation Message";
        public const string FileAlreadyExists = "File already exists.";
        public const string WindowsUserName = "WindowsUserName";
        public const string WindowsPassword = "WindowsPassword";
        public const string Maxsizeofchunk = "Maxsizeofchunk";
        public const string RetryCount = "RetryCount";
        public const string logging = "logging";
        public const string logfilesize = "logfilesize";
    }

    /// <summary>
    /// Each value equals its own name, so these work as lookup keys rather than as text shown to
    /// users.
    /// </summary>
    public class ExceptionsConstant
    {
        public const string UpdateDataError = "UpdateDataError";
        public const string InsertDataError = "InsertDataError";
        public const string FailedToUpload = "FailedToUpload";
        public const string FileValidationFailed = "FileValidationFailed";
        public const string InternetErrorMessage = "InternetErrorMessage";
        public const string ServiceConnectionFailed = "ServiceConnectionFailed";
        public const string SqlConnectionFailed = "SqlConnectionFailed";

        public const string ErrorBinaryToStringConvertion = "ErrorBinaryToStringConvertion";
        public const string FileAlreadyExists = "FileAlreadyExists";
    }

    /// <summary>
    /// Nested classes group names by table, stored procedure and parameter, so a name is written as
    /// SqlConstant.chunk_files.chunk_id and similar.
    /// </summary>
    public class SqlConstant
    {
        public const string count = "count";

        /// <summary>
        /// These column names match the eight fields of ChunkFiles one for one.
        /// </summary>
        public class chunk_files
        {
            public const string chunk_id = "chunk_id";
            public const string queue_id = "queue_id";
            public const string file_name = "file_name";
            public const string file_path = "file_path";
            public const string status = "status";
            public const string createddate = "createddate";
            public const string modifydate = "modifydate";
            public const string chunkorder = "chunkorder";
        }

        /// <summary>
        /// The values are the exact procedure names in the database; renaming a constant is
        /// harmless, but changing its value changes which procedure is called.
        /// </summary>
        public class StoreProcedures
        {
            public const string dulsp_chunk_files_insert = "dulsp_chunk_files_insert";
            public const string dulsp_chunk_files_Update = "dulsp_chunk_files_Update";
            public const string dulsp_chunk_files_select = "dulsp_chunk_files_select";
            public const string dulsp_file_upload_queue_select = "dulsp_file_upload_queue_select";
            public const string dulsp_file_upload_queue_select_ForService = "dulsp_file_upload_queue_select_ForService";
            public const string dulsp_file_upload_queue_select_individual = "dulsp_file_upload_queue_select_individual";
            public const string dulsp_file_upload_queue_insert = "dulsp_file_upload_queue_insert";
            public const string dulsp_file_upload_queue_update = "dulsp_file_upload_queue_update";
            public const string dulsp_file_upload_queue_update_numchunk = "dulsp_file_upload_queue_update_numchunk";
            public const string dulsp_files_select = "dulsp_files_select";
            public const string dulsp_chunk_files_select_queueid = "dulsp_chunk_files_select_queueid";
            public const string dulsp_chunk_files_select_queueid_status = "dulsp_chunk_files_select_queueid_status";
            public const string dulsp_isfileexists = "dulsp_isfileexists";
            public const string dulsp_file_upload_queue_notstatus = "dulsp_file_upload_queue_notstatus";
            public const string ddlsp_isuploadcompleted = "ddlsp_isuploadcompleted";
            public const string dulsp_chunk_files_select_Individual = "dulsp_chunk_files_select_Individual";
            public const string ssp_insert_crtb_sov = "ssp_insert_crtb_sov";
            public const string dulsp_chunk_files_select_forService = "dulsp_chunk_files_select_forService";
            
        }

        /// <summary>
        /// The values include the leading @ and can be used as command parameter names as they are.
        /// </summary>
        public class SqlParameters
        {
            public const string p_queue_id = "@p_queue_id";
            public const string p_file_path = "@p_file_path";
            public const string p_file_name = "@p_file_name";
            public const string p_status = "@p_status";
            public const string p_data = "@p_data";
            public const string p_rvalue = "@p_rvalue";
            public const string p_file_size = "@p_file_size";
            public const string p_number_chunk = "@p_number_chunk";
            public const string p_chunk_id = "@p_chunk_id";
            public const string p_chunkorder = "@p_chunkorder";
            public const string p_cpdf_full_filename = "@p_cpdf_full_filename";
            public const string p_form_type_id = "@p_form_type_id";
            public const string p_center_name = "@p_center_name";
        }
            

        /// <summary>
        /// Column names for the upload queue table; center_name also appears as a field of
        /// SOV_CPDF.
        /// </summary>
        public class file_upload_queue
        {
            public const string queue_id = "queue_id";
            public const string file_size = "file_size";
            public const string file_name = "file_name";
            public const string file_path = "file_path";
            public const string number_chunk = "number_chunk";
            public const string status = "status";
            public const string createddate = "createddate";
            public const string modifydate = "modifydate";
            public const string center_name = "center_name";

        }

        public class logs
        {
            public const string log_id = "log_id";
            public const string code = "code";
            public const string message = "message";
            public const string createddate = "createddate";
            public const string modifydate = "modifydate";
        }
    }
}
