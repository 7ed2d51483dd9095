using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Infrastructure;
using Microsoft.EntityFrameworkCore.Metadata;
using Microsoft.EntityFrameworkCore.Storage.ValueConversion;

namespace Model.Data.Migrations
{
    partial class PhonebookContextModelSnapshot : ModelSnapshot
    {
    }
}
