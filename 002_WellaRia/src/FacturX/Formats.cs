namespace WellaRia.FacturX
{
    /// <summary>
    /// Version of the ZUGFeRD specification a document is written for. Version2 uses the
    /// ZUGFeRD 2.0 guideline identifiers (urn:zugferd.de:2p0), Version25 those shared with
    /// Factur-X (urn:factur-x.eu:1p0).
    /// </summary>
    public enum ZUGFeRDVersion
    {
        Version2,
        Version25
    }

    /// <summary>Profile of the document; it decides which elements the XML carries.</summary>
    public enum Profile
    {
        Basic
    }

    /// <summary>Syntax of the XML: the UN/CEFACT Cross Industry Invoice.</summary>
    public enum ZUGFeRDFormats
    {
        CII
    }
}
