/*
 * Declares an internal class with no members, so it holds no state or behavior.
 */
namespace com.zaldedor.CoreLibrary.Core
{
    class CustomExceptionHandler
    {
    }
}
