// Stand-in for the CrystalReportsDataDefModelLib type library, outside code that no registry serves.
// It holds the two enums that ISCRField names, with only the members that something names (none so far).
namespace CrystalReportsDataDefModelLib
{
    public enum CeLocale
    {
    }

    public enum CrFieldValueTypeEnum
    {
    }
}
