using System;
using System.Text;
using System.Threading;
using System.Globalization;
using System.Resources;

namespace com.zaldedor.CoreLibrary.Core
{
    /// <summary>
    /// This class is used to Implement the Globalization and
    /// Localization for the Assembly.
    /// </summary>
    public class CustomMessage
    {

        /// <summary>
        /// This Method decouples the Messages used by the class.
        /// </summary>
        /// <param name="key"></param>
        /// <returns></returns>
        public string GetString(string key)
        {
            // The lookup uses the formatting culture (CurrentCulture), not CurrentUICulture.
            CultureInfo configCulture = System.Threading.Thread.CurrentThread.CurrentCulture;
            // Returns null when the key is missing from both this culture and its fallbacks.
            return CoreLibrary.Exceptions.ResourceManager.GetString(key, configCulture);
        }
    }
}
