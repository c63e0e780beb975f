/*
 * Tests the ECM File and Batch business objects with no database. NewBatch builds a Batch with no
 * constructor run and fills in its paths, date, limits and key. The tests then call the private
 * ValidateAddFile, AddFileToZip and ExtractToCache by reflection. All files go under a temp root
 * unique to the test class instance, which Dispose deletes; xUnit makes a new instance for each
 * test.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.Serialization;
using Ionic.Zip;
using Melsabex.Enterprise.ECM.BO;
using Xunit;

namespace Backend.Tests
{
    public class P016_ECMTests : IDisposable
    {
        const BindingFlags Any = BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public;
        /// <summary>
        /// The "N" format gives the GUID's 32 hex digits without hyphens, so each instance gets its
        /// own folder.
        /// </summary>
        readonly string root = Path.Combine(Path.GetTempPath(), "p016_" + Guid.NewGuid().ToString("N"));

        public void Dispose()
        {
            // Deletes the whole tree, including the store and cache folders the tests create.
            if (Directory.Exists(root)) Directory.Delete(root, true);
        }

        // Both Batch constructors read the database, so the batch is built empty and filled here.
        Batch NewBatch(int id, bool encrypted)
        {
            var b = (Batch)FormatterServices.GetUninitializedObject(typeof(Batch));
            b.ID = id;
            b.StoreDestDir = Path.Combine(root, "store");
            b.CachePath = Path.Combine(root, "cache");
            b.BatchDate = new DateTime(2024, 3, 5);
            b.Encrypted = encrypted;
            b.Compressed = true;
            // 4194304 bytes is 4 * 1024 * 1024, which the oversize check reports as "4MB".
            b.MaxFileSizeBytes = 4194304;
            // EncryptionKey is set by reflection, with the Any flags allowing a non-public setter;
            // null marks an unencrypted batch.
            typeof(Batch).GetProperty("EncryptionKey", Any).SetValue(b, encrypted ? "k3y!" : null);
            return b;
        }

        [Theory]
        [InlineData("photo.JPG", "IMAGE")]
        [InlineData("sheet.xlsx", "XLS")]
        [InlineData("bill.pdf", "PDF")]
        [InlineData("notes.txt", "TXT")]
        [InlineData("letter.docx", "DOC")]
        [InlineData("report.", "UNKNOWN")]
        [InlineData("README", "UNKNOWN")]
        [InlineData("movie.mp4", "UNKNOWN")]
        public void FileTypeComesFromTheExtension(string name, string code)
        {
            // The extension decides the code regardless of case ("JPG" gives IMAGE); a trailing
            // dot, no extension or an unlisted extension gives UNKNOWN.
            Assert.Equal(code, new Melsabex.Enterprise.ECM.BO.File { FileName = name }.FileTypeCode);
        }

        [Fact]
        public void StoredFileTypeWinsAndOnlyImagesGetThumbnails()
        {
            var f = new Melsabex.Enterprise.ECM.BO.File { FileName = "photo.jpg", FileTypeCode = "PDF" };
            // A stored FileTypeCode beats the extension, and because the code is PDF, not IMAGE,
            // the thumbnail URL is empty even for a .jpg name.
            Assert.Equal("PDF", f.FileTypeCode);
            Assert.Equal("", f.ThumbnailImageURL);
        }

        [Fact]
        public void AddFileChecksRejectEmptySourcelessAndOversizeFiles()
        {
            var b = NewBatch(7, false);
            var src = new FileSourceDetail { ApplicationID = 3 };
            // AddFile runs these checks first, inside a TxScope that needs the TransactionScopeTimeout setting.
            var validate = typeof(Batch).GetMethod("ValidateAddFile", Any);
            // Invoke wraps what the method throws in a TargetInvocationException, so
            // InnerException yields the real error; if nothing is thrown, Record.Exception gives
            // null and reading InnerException throws.
            Func<byte[], FileSourceDetail, Exception> add = (bytes, s) => Record.Exception(() => validate.Invoke(b,
                new object[] { new Melsabex.Enterprise.ECM.BO.File { FileName = "a.txt", ContentToSave = bytes, FileSourceInfo = s } })).InnerException;

            Assert.Contains("any content", add(new byte[0], src).Message);
            Assert.Contains("source information", add(new byte[1], null).Message);
            // A source detail with its ApplicationID left at the default is refused like a missing
            // one.
            Assert.Contains("source information", add(new byte[1], new FileSourceDetail()).Message);
            // One byte over the 4194304 limit.
            var tooBig = add(new byte[4194305], src);
            Assert.IsType<Melsabex.Library.ValidationException>(tooBig);
            Assert.EndsWith(": 4MB", tooBig.Message);
            // A file of exactly the limit passes the checks and goes on to the duplicate lookup,
            // which builds the ECMEntities context.
            var atLimit = add(new byte[4194304], src);
            Assert.IsNotType<Melsabex.Library.ValidationException>(atLimit);
            Assert.Contains("ECMEntities", atLimit.StackTrace);
        }

        [Fact]
        public void EncryptedBatchZipsIntoItsDatedFolderAndExtractsToCache()
        {
            var b = NewBatch(42, true);
            var content = System.Text.Encoding.UTF8.GetBytes("vehicle damage report");
            var toZip = typeof(Batch).GetMethod("AddFileToZip", Any);
            toZip.Invoke(b, new object[] { new Melsabex.Enterprise.ECM.BO.File { FileName = "a.txt", ContentToSave = content } });
            toZip.Invoke(b, new object[] { new Melsabex.Enterprise.ECM.BO.File { FileName = "b.txt", ContentToSave = content } });

            // Entries go to StoreDestDir\yyyyMMdd\<batch ID>.zip; BatchDate 2024-03-05 and ID 42
            // give ...\store\20240305\42.zip, and both calls add to the same archive.
            var zipPath = String.Format(@"{0}\{1}\{2}.zip", b.StoreDestDir, "20240305", 42);
            using (var zip = ZipFile.Read(zipPath))
            {
                Assert.Equal(new[] { "a.txt", "b.txt" }, zip.Entries.Select(e => e.FileName).OrderBy(n => n));
                // Every entry of an encrypted batch uses WinZip AES-256.
                Assert.All(zip.Entries, e => Assert.Equal(EncryptionAlgorithm.WinZipAes256, e.Encryption));
                // Reading an entry without the password must fail.
                Assert.Throws<BadPasswordException>(() => zip["a.txt"].Extract(new MemoryStream()));
            }

            // Type.EmptyTypes picks the parameterless overload, which extracts into
            // CachePath\<batch ID>\ using the batch's key.
            typeof(Batch).GetMethod("ExtractToCache", Any, null, Type.EmptyTypes, null).Invoke(b, null);
            var cache = String.Format(@"{0}\{1}\", b.CachePath, 42);
            Assert.Equal(content, System.IO.File.ReadAllBytes(Path.Combine(cache, "b.txt")));
        }

        [Fact]
        public void ExtractSkipsEntriesThatLeaveTheCacheFolder()
        {
            var b = NewBatch(9, false);
            var dir = String.Format(@"{0}\{1}\", b.StoreDestDir, "20240305");
            Directory.CreateDirectory(dir);
            using (var zip = new ZipFile())
            {
                zip.AddEntry("ok.txt", new byte[] { 1 });
                // This entry name points one folder up, out of any folder it is extracted into.
                zip.AddEntry("../escaped.txt", new byte[] { 2 });
                zip.Save(dir + "9.zip");
            }

            // The string overload is called with the entry name "ok.txt".
            typeof(Batch).GetMethod("ExtractToCache", Any, null, new[] { typeof(string) }, null).Invoke(b, new object[] { "ok.txt" });
            var cache = String.Format(@"{0}\{1}\", b.CachePath, 9);
            Assert.True(System.IO.File.Exists(Path.Combine(cache, "ok.txt")));
            // The search covers everything under the root, both store and cache, so the escaped
            // entry must not have been written anywhere there.
            Assert.Empty(Directory.GetFiles(root, "escaped.txt", SearchOption.AllDirectories));
        }
    }
}
