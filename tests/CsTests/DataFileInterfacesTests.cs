/*
 * Checks that SupportedMediaDictionary ignores the case of media names, rejects a second add of
 * the same name in another case, and yields null for missing media.
 */
using DataFileInterfaces;
using Xunit;

public class SupportedMediaDictionaryTests
{
    [Fact]
    public void NamesIgnoreCaseAndMissingGivesNull()
    {
        var media = new SupportedMediaDictionary();
        media.Add("Pdf", true);
        Assert.True(media.Contains("PDF"));
        Assert.True(media["pdf"].Supported);
        Assert.Equal("PDF", media["pDf"].Media);
        Assert.Throws<System.ArgumentException>(() => media.Add("PDF", false));
        Assert.Null(media["html"]);
    }
}
