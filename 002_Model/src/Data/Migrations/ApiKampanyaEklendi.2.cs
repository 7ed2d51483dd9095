using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Migrations;
using Model.Data;

#nullable disable

namespace Model.Data.Migrations
{
    /// <inheritdoc />
    public partial class ApiKampanyaEklendi : Migration
    {
    }
}
