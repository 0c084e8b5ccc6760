namespace WellaRia.License
{
    /// <summary>
    /// Kind of licence, kept in three bits of the payload (values 0 to 7). EndUser licences are
    /// judged by the build date, every other kind by the current date.
    /// </summary>
    public enum LicenseType : byte
    {
        EndUser = 0,
        Developer = 1
    }
}
