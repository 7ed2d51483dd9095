/*
 * EF Core migration that adds a non-nullable boolean Api column to the OCampains table and removes
 * it again on rollback.
 */
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Migrations;

#nullable disable

namespace Model.Data.Migrations
{
    /// <inheritdoc />
    [DbContext(typeof(PhonebookContext))]
    [Migration("20250115180532_ApiKampanyaEklendi")]
    public partial class ApiKampanyaEklendi : Migration
    {
        /// <inheritdoc />
        protected override void Up(MigrationBuilder migrationBuilder)
        {
			// Existing rows receive false, which lets a non-nullable column be added to a table
			// that already holds data.
			migrationBuilder.AddColumn<bool>(
				name: "Api",
				table: "OCampains",
				nullable: false,
				defaultValue: false);
		}

        /// <inheritdoc />
        protected override void Down(MigrationBuilder migrationBuilder)
        {
			// Rolling back discards the stored Api values, so reapplying Up resets every row to
			// false.
			migrationBuilder.DropColumn(
			name: "Api",
			table: "OCampains");
        }
    }
}
