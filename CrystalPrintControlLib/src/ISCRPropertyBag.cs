namespace CrystalPrintControlLib
{
    /// <summary>
    /// The type of the Attributes properties of ISCRConnectionInfo and ISCRField. Nothing calls a
    /// member of it, so it declares none.
    /// </summary>
    public interface ISCRPropertyBag
    {
    }
}
