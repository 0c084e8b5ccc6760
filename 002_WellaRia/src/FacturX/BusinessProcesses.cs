/*
 * Holds the Peppol billing business process identifier as a constant URN.
 */
namespace WellaRia.FacturX
{
    public static class BusinessProcesses
    {
        public const string PeppolBilling01 = "urn:fdc:peppol.eu:2017:poacc:billing:01:1.0";
    }
}
