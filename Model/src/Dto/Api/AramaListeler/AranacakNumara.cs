namespace Model.Dto.Api.AramaListeler
{
    /// <summary>
    /// Which contact number a call list dials; Tumu adds all six numbers: mobile, work, home and the three relatives' phones.
    /// </summary>
    public enum AranacakNumara
    {
        Tumu = -1,
        CepTelefonu = 0,
        IsTelefonu = 1,
        EvTelefonu = 2,
    }
}
