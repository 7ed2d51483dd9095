namespace Model.Dto.Api.AramaListeler
{
    /// <summary>
    /// Which contact number a call list dials; Tumu selects mobile, work and home.
    /// </summary>
    public enum AranacakNumara
    {
        Tumu = -1,
        CepTelefonu = 0,
        IsTelefonu = 1,
        EvTelefonu = 2,
    }
}
