using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Migrations;
using Model.Data;

#nullable disable

namespace Model.Data.Migrations
{
    /// <inheritdoc />
    [DbContext(typeof(PhonebookContext))]
    [Migration("20250115180532_ApiKampanyaEklendi")]
    public partial class ApiKampanyaEklendi : Migration
    {
    }
}
